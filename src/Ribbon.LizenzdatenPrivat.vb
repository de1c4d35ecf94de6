' Resolves a licence key string to a fixed length of time by checking it against a hard-coded
' table, with each known key tied to one whole number of days. The whole table lives in a single
' If/ElseIf chain inside licencedates_privat, so looking up a key and keeping the table are the
' same piece of code. The function reads no fields and changes no state, so it can be called at
' any time and in any order, and the same input always gives the same result. A key that matches
' nothing gives TimeSpan.Zero instead of an error or a null.
Partial Public Class Ribbon

#Region " Scripts to get the valid dates for a version number."

#Region " Privatkunden Version "

    ''' <summary>
    ''' The key is tested against each literal from top to bottom, and the first equal one returns
    ''' its span. The cost therefore grows with the key's position in the chain, and a key near the
    ''' end is compared against every literal above it. The input is not trimmed or reformatted, so
    ''' a key with a leading space, lower-case letters where the table has capitals, or missing
    ''' hyphens does not match and falls through to the Else branch. Equality follows the project's
    ''' Option Compare setting. Under the default Binary setting, letter case matters.
    ''' </summary>
    Public Function licencedates_privat(ByVal licence As String) As TimeSpan
        ' VB's string "=" treats a Nothing string like an empty string, so a null licence does not
        ' throw. It fails every comparison in the same way as an unknown key.
        If licence = "0vfZ5-8UDWC-9Zv6Z-1WAGl-bb5T0" Then
            ' This is the smallest span in the table. The spans rise strictly from here to 4383
            ' days at the last branch, so a key's position in the chain matches the order of its
            ' span.
            Return TimeSpan.FromDays(516)

        ElseIf licence = "QOlGG-bZr1A-7BEH6-M78MM-gQtLv" Then
            Return TimeSpan.FromDays(546)

        ElseIf licence = "aSZXK-Npkrb-XHOqO-5XjXc-lFLXy" Then
            Return TimeSpan.FromDays(577)

        ElseIf licence = "c33L2-v2RF2-0BEqZ-ZM1A0-Z2x5n" Then
            Return TimeSpan.FromDays(608)

        ElseIf licence = "j14EQ-DWUGI-k8RAK-VFk46-4X5Qd" Then
            Return TimeSpan.FromDays(638)

        ElseIf licence = "FbGuD-TW308-yaiVP-zCBV9-F16Mf" Then
            Return TimeSpan.FromDays(669)

        ElseIf licence = "7gcAx-N8SbG-Jo7H1-38zLf-hFxDW" Then
            Return TimeSpan.FromDays(699)

        ElseIf licence = "KYpGY-774DP-BW1Pj-537XI-TiZzd" Then
            ' TimeSpan.FromDays with a whole number gives an exact span. This branch yields
            ' TotalDays = 730.0 and Days = 730, with no hour or minute part.
            Return TimeSpan.FromDays(730)

        ElseIf licence = "Dj2Jh-t3tL2-nFVnz-gnQyR-om40D" Then
            Return TimeSpan.FromDays(761)

        ElseIf licence = "N003M-7T181-32I6N-AT9b0-FL0Ag" Then
            ' Most neighbouring spans differ by 30 or 31 days. Here the step is 28 (761 to 789),
            ' and the same 28- or 29-day step shows up again at intervals further down. To add a
            ' key that fits the same pattern, take the previous branch's day count and add the
            ' matching step.
            Return TimeSpan.FromDays(789)

        ElseIf licence = "CWM89-MYKh1-EF0X7-ne3V4-BA9e6" Then
            Return TimeSpan.FromDays(820)

        ElseIf licence = "fKi1l-5WMyG-0anPp-74RSV-k4k4D" Then
            Return TimeSpan.FromDays(850)

        ElseIf licence = "9SF88-2TU9R-o7YOe-AxcsJ-5Ix66" Then
            Return TimeSpan.FromDays(881)

        ElseIf licence = "74PcV-GJJUr-fIu8t-NHWc4-UBTff" Then
            Return TimeSpan.FromDays(911)

        ElseIf licence = "10QR8-486QZ-47ZlE-dVJ1w-99H4t" Then
            Return TimeSpan.FromDays(942)

        ElseIf licence = "XVhFZ-e50ih-Jm35W-gG929-ST69n" Then
            Return TimeSpan.FromDays(973)

        ElseIf licence = "9O7OA-rYYgB-971N9-G4bgP-DL2CP" Then
            Return TimeSpan.FromDays(1003)

        ElseIf licence = "DD37O-LGGM0-uiP6I-x322Q-n5A35" Then
            Return TimeSpan.FromDays(1034)

        ElseIf licence = "8GLkL-7sOJV-1pL9t-3JCUm-T9A38" Then
            Return TimeSpan.FromDays(1064)

        ElseIf licence = "082HU-vthy2-5WSH0-b1CrC-mBQ20" Then
            ' Each branch pairs exactly one literal with exactly one day count. Changing a number
            ' only changes the result for that key, and the other branches are not affected.
            Return TimeSpan.FromDays(1095)

        ElseIf licence = "5dl9K-R6n60-MP728-6o234-B99s7" Then
            Return TimeSpan.FromDays(1126)

        ElseIf licence = "LET56-F9Rh6-4PDdl-7uX8r-CIiTN" Then
            Return TimeSpan.FromDays(1155)

        ElseIf licence = "BIRo2-862H5-6QDpm-VF6Ek-OFII2" Then
            Return TimeSpan.FromDays(1186)

        ElseIf licence = "GM4mi-CP7ph-HI669-mZXj4-6WZ8b" Then
            Return TimeSpan.FromDays(1216)

        ElseIf licence = "1OiIo-Nv7Xr-fq4eV-wXG2G-7EniC" Then
            Return TimeSpan.FromDays(1247)

        ElseIf licence = "5iH7t-g5Ixm-AWDSI-U9LI4-6p0V5" Then
            Return TimeSpan.FromDays(1277)

        ElseIf licence = "C7GE3-j7P4N-1q9LQ-489sh-013XB" Then
            Return TimeSpan.FromDays(1308)

        ElseIf licence = "Oh89c-48H3P-YhQGt-pEUgv-7KUm8" Then
            Return TimeSpan.FromDays(1339)

        ElseIf licence = "O6OKB-3oSZH-2DCWD-Lpd16-Bu3TY" Then
            Return TimeSpan.FromDays(1369)

        ElseIf licence = "Yx47I-C8O1L-3oXp6-7BJ2a-1U257" Then
            Return TimeSpan.FromDays(1400)

        ElseIf licence = "WlX0N-2Kq5E-zpHxH-oRUNz-82pZe" Then
            Return TimeSpan.FromDays(1430)

        ElseIf licence = "PJ45N-AX3pu-438qI-HSDDf-556H7" Then

            ' The blank line above this Return is only layout. The branch works the same as the
            ' others and gives 1461 days for its key.
            Return TimeSpan.FromDays(1461)

        ElseIf licence = "F9wZZ-n97rA-HmE2G-p7B2r-UTA13" Then
            Return TimeSpan.FromDays(1492)

        ElseIf licence = "71DwH-QpkJ6-UN2MW-3MdF5-r175w" Then
            ' Another 28-day step (1492 to 1520). Keeping these steps matters only if the table is
            ' meant to stay ascending, because the lookup itself does not depend on order.
            Return TimeSpan.FromDays(1520)

        ElseIf licence = "fr8KX-30IeF-LT34V-8YV40-2yMO7" Then
            Return TimeSpan.FromDays(1551)

        ElseIf licence = "i6A11-kLRwX-cxUAb-8CXxw-d2056" Then
            Return TimeSpan.FromDays(1581)

        ElseIf licence = "lVpZR-tJInU-fe0fb-5kGkx-q6QZ3" Then
            Return TimeSpan.FromDays(1612)

        ElseIf licence = "HgVI8-US4K7-7LcoE-VViP5-mGB9X" Then
            Return TimeSpan.FromDays(1642)

        ElseIf licence = "s95R5-CsVY6-Hwi18-3Y5iX-oCH8V" Then
            Return TimeSpan.FromDays(1673)

        ElseIf licence = "QBG8G-MO389-RT6Ha-Q53KS-uzt1C" Then
            Return TimeSpan.FromDays(1704)

        ElseIf licence = "8IGMH-I3X3V-8O7f8-Qel8b-0K00j" Then
            Return TimeSpan.FromDays(1734)

        ElseIf licence = "zM1PU-UQuEY-sW42G-4Z9XT-1IKAZ" Then
            Return TimeSpan.FromDays(1765)

        ElseIf licence = "WOEL4-h1B2C-FzDtw-1r303-RD21Y" Then
            Return TimeSpan.FromDays(1795)

        ElseIf licence = "l1791-ms3AW-AO7vJ-RG22W-8TRGJ" Then
            ' A key that appeared in two branches would always resolve to the higher one, because
            ' the chain stops at the first match. When adding or editing a key, search the whole
            ' chain for it first.
            Return TimeSpan.FromDays(1826)

        ElseIf licence = "Y590g-96Z95-aEN1H-88A7V-1u4JD" Then
            Return TimeSpan.FromDays(1857)

        ElseIf licence = "3Gb9M-94wmb-42gr7-63lwq-pCcmI" Then
            Return TimeSpan.FromDays(1885)

        ElseIf licence = "XFWH0-3kRTk-24L11-204KK-979bY" Then
            Return TimeSpan.FromDays(1916)

        ElseIf licence = "2bo1j-2vk08-XPuZN-C4Vk3-3IGPi" Then
            Return TimeSpan.FromDays(1946)

        ElseIf licence = "9Q12R-OeFSn-qN7N3-0Fk74-5x8X3" Then
            Return TimeSpan.FromDays(1977)

        ElseIf licence = "5GRQa-WDf3N-7sXT2-hZs78-V2iwd" Then
            Return TimeSpan.FromDays(2007)

        ElseIf licence = "Gyw8C-ZGE7t-zl3F4-V9DPG-570J0" Then
            Return TimeSpan.FromDays(2038)

        ElseIf licence = "A00Z3-2uE3M-Nc4N6-7Zv1A-3nDL5" Then
            Return TimeSpan.FromDays(2069)

        ElseIf licence = "SYiLN-1fbTy-UVU3F-1RA69-7zkLR" Then
            Return TimeSpan.FromDays(2099)

        ElseIf licence = "S0iD2-t9jXU-Q47IP-oM6JY-DjvVJ" Then
            Return TimeSpan.FromDays(2130)

        ElseIf licence = "r0gX4-T3u7s-FX1WF-18YQX-969F3" Then
            Return TimeSpan.FromDays(2160)

        ElseIf licence = "BPS1B-d6I9B-OSDRX-i3wQa-i652W" Then
            Return TimeSpan.FromDays(2191)

        ElseIf licence = "UTnrw-42Fpd-R1X3a-2028C-L87QJ" Then
            Return TimeSpan.FromDays(2222)

        ElseIf licence = "yUg0i-s9Yt9-lTbSB-3PD39-6Dcj6" Then
            Return TimeSpan.FromDays(2250)

        ElseIf licence = "61LPD-BCQ1Q-825KB-YHLLX-15QV7" Then
            Return TimeSpan.FromDays(2281)

        ElseIf licence = "1FjVX-397y1-GNlG8-BuTvR-O7YGE" Then
            Return TimeSpan.FromDays(2311)

        ElseIf licence = "7zdOZ-XW60T-j537F-Zi5lL-28u45" Then
            Return TimeSpan.FromDays(2342)

        ElseIf licence = "45v41-Q1fsQ-l806F-PbM4H-0R8ig" Then
            Return TimeSpan.FromDays(2372)

        ElseIf licence = "9g9NF-7R0IC-5e2bH-d3qRZ-5W3B1" Then
            Return TimeSpan.FromDays(2403)

        ElseIf licence = "P962R-iqQ7i-qq200-2DVO0-6lJ81" Then
            Return TimeSpan.FromDays(2434)

        ElseIf licence = "gqD06-H62V4-4d99C-YZ785-vie5j" Then
            Return TimeSpan.FromDays(2464)

        ElseIf licence = "0Bpqx-DJJkn-SGF80-O6S39-4KZJY" Then
            Return TimeSpan.FromDays(2495)

        ElseIf licence = "75bCF-9z3Ly-Sy295-I73WU-9Dq9T" Then
            Return TimeSpan.FromDays(2525)

        ElseIf licence = "wDKqL-KW8iH-YHp6G-1F84K-ICdW5" Then
            Return TimeSpan.FromDays(2556)

        ElseIf licence = "FIQX2-wk22x-JCfsa-dBR4C-8p9Z8" Then
            Return TimeSpan.FromDays(2587)

        ElseIf licence = "itRAA-s9J12-B4VRO-U1YMK-9p6bw" Then
            ' One of the 29-day steps (2587 to 2616). The other steps around it are 30 or 31, so
            ' this is not a typo.
            Return TimeSpan.FromDays(2616)

        ElseIf licence = "Lp240-Op8KJ-Gi856-0ipE4-108Z5" Then
            Return TimeSpan.FromDays(2647)

        ElseIf licence = "B8VKf-Qm4UC-A6QO5-K0CM2-ZsKW7" Then
            Return TimeSpan.FromDays(2677)

        ElseIf licence = "T1wXT-HMu3J-6jaHG-WI0QZ-5o32Z" Then
            Return TimeSpan.FromDays(2708)

        ElseIf licence = "0N5Q9-0r269-OSGaD-EI0W6-EA36Z" Then
            Return TimeSpan.FromDays(2738)

        ElseIf licence = "K60k4-xdB82-ZLg8X-n50ZH-4oQ4R" Then
            Return TimeSpan.FromDays(2769)

        ElseIf licence = "7NNhs-308Dk-n8BEL-7j2Bd-73x82" Then
            Return TimeSpan.FromDays(2800)

        ElseIf licence = "U9SSN-58H4r-Yc568-EiHiB-o4TPB" Then
            Return TimeSpan.FromDays(2830)

        ElseIf licence = "ZCe1A-U5DZ2-TW80C-P1O5k-PtX3S" Then
            Return TimeSpan.FromDays(2861)

        ElseIf licence = "2BgL8-WJYa7-qZQMr-60ZEQ-hHFBb" Then
            Return TimeSpan.FromDays(2891)

        ElseIf licence = "MYA43-JZ4Gh-qZFpE-kqX54-9cJ1K" Then
            Return TimeSpan.FromDays(2922)

        ElseIf licence = "9P9z5-eCwez-RTpMI-5p910-bml69" Then
            Return TimeSpan.FromDays(2953)

        ElseIf licence = "s4NEZ-1429q-0Vf2d-V237B-645ND" Then
            Return TimeSpan.FromDays(2981)

        ElseIf licence = "B6EhI-TwWRS-W8Fqr-HS393-9YOZC" Then
            Return TimeSpan.FromDays(3012)

        ElseIf licence = "v0t5I-2JwR2-FshQ0-IC1nn-HPkSN" Then
            Return TimeSpan.FromDays(3042)

        ElseIf licence = "O6UTo-PHGZA-GUCPE-Fk25A-C14RT" Then
            Return TimeSpan.FromDays(3073)

        ElseIf licence = "u57Yr-ITTk8-4HW7d-PWO3T-88aYK" Then
            Return TimeSpan.FromDays(3103)

        ElseIf licence = "ZA7in-Uy3T1-rrVw7-GKH1B-P4F0G" Then
            Return TimeSpan.FromDays(3134)

        ElseIf licence = "B9tGF-LRIGw-Q5IEW-GJJGY-EBXaV" Then
            Return TimeSpan.FromDays(3165)

        ElseIf licence = "woEY7-RXxQu-W0Y1Q-AO24Y-3551o" Then
            Return TimeSpan.FromDays(3195)

        ElseIf licence = "r0JCc-BPU7P-VGvBM-GJ0wc-JtsnY" Then
            Return TimeSpan.FromDays(3226)

        ElseIf licence = "Y86l2-RZInW-uD8KF-BWYar-1I7O7" Then
            Return TimeSpan.FromDays(3256)

        ElseIf licence = "6I5O3-WUyzK-GtnGQ-F0UJs-t54KL" Then
            Return TimeSpan.FromDays(3287)

        ElseIf licence = "3B4M5-lh8QC-594zb-1Hm87-KQ9N4" Then
            Return TimeSpan.FromDays(3318)

        ElseIf licence = "D9U40-IvV63-2Hu06-G0hV5-F589E" Then
            Return TimeSpan.FromDays(3346)

        ElseIf licence = "t6Jd2-VTU9W-L94QM-IuDUF-gi04q" Then
            Return TimeSpan.FromDays(3377)

        ElseIf licence = "C7K46-s1J12-143BJ-lOb06-pDbF5" Then
            Return TimeSpan.FromDays(3407)

        ElseIf licence = "RO3KY-9Eh4p-83w1n-81LTc-J1e3K" Then
            Return TimeSpan.FromDays(3438)

        ElseIf licence = "ZeN4T-m8lre-4Lq75-Wcjm6-Fk5ea" Then
            Return TimeSpan.FromDays(3468)

        ElseIf licence = "GEX9j-rTHe5-36rh2-58C3k-eCd5L" Then
            Return TimeSpan.FromDays(3499)

        ElseIf licence = "I3ZGX-QZ88A-XL730-5Qeu7-FCUK1" Then
            Return TimeSpan.FromDays(3530)

        ElseIf licence = "WMI7H-5qKRI-N1i7X-9Z3vc-6lWTi" Then
            Return TimeSpan.FromDays(3560)

        ElseIf licence = "NPVoL-JA90O-FQjT5-L95aC-F06Q6" Then
            Return TimeSpan.FromDays(3591)

        ElseIf licence = "F81GF-5Y6AL-MR2Qm-0tV26-YHQ07" Then
            Return TimeSpan.FromDays(3621)

        ElseIf licence = "6qW55-2pfSm-22KSi-nQB9Y-6MYX4" Then
            ' All values in the table, including this one, fit easily within TimeSpan's range.
            ' Multiplying the largest span or adding it to a date by normal means will not
            ' overflow.
            Return TimeSpan.FromDays(3652)

        ElseIf licence = "7xpU8-DsZz9-2DQ8W-eE3HK-81vG1" Then
            Return TimeSpan.FromDays(3683)

        ElseIf licence = "DME2Y-QS9l5-T5fWG-UJxc1-A65JL" Then
            Return TimeSpan.FromDays(3711)

        ElseIf licence = "p1ND3-eJDkh-6QS90-TBN0M-NmHLC" Then
            Return TimeSpan.FromDays(3742)

        ElseIf licence = "i1XC9-U3kjf-DJRxr-Pd8LC-12fb9" Then
            Return TimeSpan.FromDays(3772)

        ElseIf licence = "0VPbT-7AHPA-IF9N0-14YI6-9IEC0" Then
            Return TimeSpan.FromDays(3803)

        ElseIf licence = "2WM30-9dlQ6-BID7C-xP39Y-cc10W" Then
            Return TimeSpan.FromDays(3833)

        ElseIf licence = "HBA44-B41E9-3kwI5-JGElt-78N4i" Then
            Return TimeSpan.FromDays(3864)

        ElseIf licence = "2RmBP-91b0v-IrAK0-C1LRH-YJN6k" Then
            Return TimeSpan.FromDays(3895)

        ElseIf licence = "6BYIk-PD4qA-KE8LD-2QG54-PHX4e" Then
            Return TimeSpan.FromDays(3925)

        ElseIf licence = "4TCTE-t04LK-n84Su-5116I-O2SQZ" Then
            Return TimeSpan.FromDays(3956)

        ElseIf licence = "HIR70-3ZM3V-Tj1nA-FC411-16TOz" Then
            Return TimeSpan.FromDays(3986)

        ElseIf licence = "679K5-Y94pK-2OTw7-bI1WK-RY6FH" Then
            Return TimeSpan.FromDays(4017)

        ElseIf licence = "pQLSX-0S8RG-0RFEJ-0W3AR-INLA7" Then
            Return TimeSpan.FromDays(4048)

        ElseIf licence = "E8Gx1-E0OJX-ZofcX-Zs8q6-Q1KM3" Then
            Return TimeSpan.FromDays(4077)

        ElseIf licence = "403K4-Ir0wW-92XDe-mVIS3-2dXIM" Then
            Return TimeSpan.FromDays(4108)

        ElseIf licence = "24BAl-G87Hi-6BVDm-2pbZ7-6f32z" Then
            Return TimeSpan.FromDays(4138)

        ElseIf licence = "4qz3x-1cm7v-NV69m-8UZRR-5JVq1" Then
            Return TimeSpan.FromDays(4169)

        ElseIf licence = "2EH4T-B63co-pFKwH-49E9y-JMLV7" Then
            Return TimeSpan.FromDays(4199)

        ElseIf licence = "3nHW8-Vo5cz-f11nS-dRJm0-0WtD7" Then
            Return TimeSpan.FromDays(4230)

        ElseIf licence = "Q6a5G-UH2kz-9odn4-ANzPe-N811D" Then
            Return TimeSpan.FromDays(4261)

        ElseIf licence = "CI3EL-2XA67-yCOkX-53h4D-Z0dO1" Then
            Return TimeSpan.FromDays(4291)

        ElseIf licence = "w2G12-WF8Ut-9I754-SNH93-fk9P8" Then
            Return TimeSpan.FromDays(4322)

        ElseIf licence = "r1TSB-bK543-A1feP-0QNIE-9deWL" Then
            Return TimeSpan.FromDays(4352)

        ElseIf licence = "SpjM5-B0144-60tY9-TeabS-36NjN" Then
            ' This is the last and largest span, at 4383 days. A new key added after this one
            ' would continue the ascending pattern and must still go before the Else.
            Return TimeSpan.FromDays(4383)

        Else
            ' TimeSpan is a value type, so Return Nothing gives its default, TimeSpan.Zero, not a
            ' null reference. No listed key maps to zero because the smallest is 516 days. A
            ' caller can therefore tell "no match" apart from any real span by comparing the
            ' result with TimeSpan.Zero, but only while no branch returns zero days.
            Return Nothing
        End If
    End Function

#End Region

#End Region

End Class
