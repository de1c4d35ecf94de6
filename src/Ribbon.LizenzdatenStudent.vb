' Maps a licence string to a fixed span of time for the Ribbon class by comparing it against a
' hard-coded table of 128 string literals, each paired with its own day count. The function is one
' chain of independent If tests checked from top to bottom, so the first literal equal to the
' input decides the returned TimeSpan. Down the chain the day counts rise strictly from 516 to
' 4383, with neighbouring entries 28 to 31 days apart. Input that matches none of the literals
' runs off the end and yields a zero-length TimeSpan. No state is kept between calls, so the
' function can be called repeatedly and in any order.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop

Partial Public Class Ribbon
    ''' <summary>
    ''' Returns the day span tied to an exact match of licence. The test uses the String = operator,
    ''' so under Option Compare Binary (the default unless the project sets otherwise) letter case
    ''' matters and surrounding spaces are not trimmed. A Nothing argument compares like an empty
    ''' string and, as with any unknown text, reaches End Function, where the implicit result is the
    ''' default TimeSpan, that is TimeSpan.Zero. Since every listed entry is at least 516 days, a
    ''' zero result arises only when nothing matched.
    ''' </summary>
    Function licencedates_student(licence As String) As TimeSpan

        ' First and shortest entry. A match returns at once with 516 days, so no later test runs.
        ' Every block below has this shape, and a new key needs its own If block. If the same
        ' literal ever appeared twice, only its first block could fire and the later one would be
        ' dead.
        If licence = "K5z46-nGC9N-rPGv3-D5C4J-XH09V" Then
            ' TimeSpan.FromDays(516) is exactly 516 × 24 hours with no time-of-day part, and every
            ' return in this function is likewise a whole number of days.
            Return TimeSpan.FromDays(516)
        End If
        If licence = "0O7FS-5Lyme-37E8X-XPCm2-bwMKy" Then
            Return TimeSpan.FromDays(546)
        End If
        If licence = "kTLU1-FDOBV-l931e-53IO4-sF5S4" Then
            Return TimeSpan.FromDays(577)
        End If
        If licence = "K8DmQ-fHIS4-Z57BE-EhNIJ-QK3J0" Then
            Return TimeSpan.FromDays(608)
        End If
        If licence = "R3N2c-40633-yvUJ7-UQ1GO-R7629" Then
            Return TimeSpan.FromDays(638)
        End If
        If licence = "keN55-k1YsK-fJ76X-6q00U-4Q4Hc" Then
            Return TimeSpan.FromDays(669)
        End If
        If licence = "3TF1R-4SQn4-A7VMv-H20pP-a5ZT3" Then
            Return TimeSpan.FromDays(699)
        End If
        If licence = "i5Ni9-KiTtM-8Lk71-6DJD4-R7gzl" Then
            Return TimeSpan.FromDays(730)
        End If
        If licence = "S6lng-8XYZz-E30EG-JEuCF-K99gM" Then
            Return TimeSpan.FromDays(761)
        End If
        ' The step shrinks here to 28 days (761 to 789), the smallest gap in the table. Most
        ' neighbouring entries differ by 30 or 31 days.
        If licence = "Nzj00-PtWE3-L36C8-2rQIJ-6o2vi" Then
            Return TimeSpan.FromDays(789)
        End If
        If licence = "I0H43-3KVp5-Q0Cm2-612gQ-1V4ZY" Then
            Return TimeSpan.FromDays(820)
        End If
        If licence = "MIdWs-U14cn-Pu5b5-13EPA-8pX1B" Then
            Return TimeSpan.FromDays(850)
        End If
        If licence = "rE36B-7Lqg5-uULD3-np4Y9-E0e07" Then
            Return TimeSpan.FromDays(881)
        End If
        If licence = "O4XY9-5OjZE-y4mSN-t0347-vpnfV" Then
            Return TimeSpan.FromDays(911)
        End If
        If licence = "ltB9e-0BI2G-q5S1J-wdOpA-Zt02K" Then
            Return TimeSpan.FromDays(942)
        End If
        If licence = "KU6XS-xkNKu-B4YAy-346cu-Jx2Z3" Then
            Return TimeSpan.FromDays(973)
        End If
        If licence = "gTG2K-J34Z5-KNUmP-GZd5w-tBRZR" Then
            Return TimeSpan.FromDays(1003)
        End If
        If licence = "Y3G79-2AJ21-9i31N-Ey715-i68B1" Then
            Return TimeSpan.FromDays(1034)
        End If
        If licence = "G38Kv-kH5W7-2wHd2-8COAF-2nCkh" Then
            Return TimeSpan.FromDays(1064)
        End If
        If licence = "A0HMX-2xCEK-5oB46-ON8VW-2S19G" Then
            Return TimeSpan.FromDays(1095)
        End If
        If licence = "N9S5q-Z3KWt-4Ih0P-k63RK-NNeFm" Then
            Return TimeSpan.FromDays(1126)
        End If
        ' 1155 sits 29 days after 1126. From 789 onward a 28- or 29-day step comes back every
        ' twelve entries: 789, 1155, 1520, 1885 and so on up to 4077.
        If licence = "bJ86k-NZ3gd-P7Ma4-82H3E-5F7Ol" Then
            Return TimeSpan.FromDays(1155)
        End If
        If licence = "c2EEE-lEg5M-66YP4-5r2Zk-RMZ13" Then
            Return TimeSpan.FromDays(1186)
        End If
        If licence = "DGQHU-BUHw9-KS1d6-a8DIE-Fr9Vz" Then
            Return TimeSpan.FromDays(1216)
        End If
        If licence = "56F7F-6HW9A-AsN7C-KA0iA-808fV" Then
            Return TimeSpan.FromDays(1247)
        End If
        If licence = "tSC0p-f4LmW-cTK3v-LJTS1-tnJZu" Then
            Return TimeSpan.FromDays(1277)
        End If
        If licence = "5uLLo-ZCVoW-4JHB4-OFzNI-6GRXJ" Then
            Return TimeSpan.FromDays(1308)
        End If
        If licence = "fCXGe-6V3w7-B7X16-t5cAi-NgY1g" Then
            Return TimeSpan.FromDays(1339)
        End If
        If licence = "2e9Bv-947Qg-0685j-51L9R-I9Q18" Then
            Return TimeSpan.FromDays(1369)
        End If
        If licence = "rIMzZ-LO89Z-60U02-Bx9Gj-NB5RO" Then
            Return TimeSpan.FromDays(1400)
        End If
        If licence = "Axuqt-oGFZ8-GPVBV-8UJ0W-ZcM9P" Then
            Return TimeSpan.FromDays(1430)
        End If
        If licence = "x35V4-n0r1M-1WqMo-VhH2L-4GIur" Then
            Return TimeSpan.FromDays(1461)
        End If
        If licence = "SwX87-59n6o-M0DL5-LE4fP-l62K7" Then
            Return TimeSpan.FromDays(1492)
        End If
        ' Another 28-day step (1492 to 1520), twelve entries after the 29-day step at 1155.
        If licence = "Jd57w-kSGbA-5rt4B-lWQSx-870A5" Then
            Return TimeSpan.FromDays(1520)
        End If
        If licence = "20AFP-3JANu-QcMIi-54ELT-K26v1" Then
            Return TimeSpan.FromDays(1551)
        End If
        If licence = "cTW63-1R0F2-bm5HA-7wk3n-8uIE8" Then
            Return TimeSpan.FromDays(1581)
        End If
        If licence = "F54QM-U584m-OB9GP-6XA2Q-u3169" Then
            Return TimeSpan.FromDays(1612)
        End If
        If licence = "6It72-OS2VV-91sTR-97Z5c-BV4GO" Then
            Return TimeSpan.FromDays(1642)
        End If
        If licence = "N4QK5-V9621-96Zvj-E5Nl9-F70Q3" Then
            Return TimeSpan.FromDays(1673)
        End If
        If licence = "dXv0R-XbEU2-O01RU-M0pJy-FErM2" Then
            Return TimeSpan.FromDays(1704)
        End If
        If licence = "D496R-Lm70H-u8Iwj-BCmgJ-e02V5" Then
            Return TimeSpan.FromDays(1734)
        End If
        If licence = "7WWLW-U9pJP-CAaDa-TGkFS-X1tO6" Then
            Return TimeSpan.FromDays(1765)
        End If
        If licence = "o23ML-983Lp-PC8V2-9p5QK-jN7V6" Then
            Return TimeSpan.FromDays(1795)
        End If
        If licence = "9P966-HmKxF-NaBAL-3L0Lv-JOq2c" Then
            Return TimeSpan.FromDays(1826)
        End If
        If licence = "YI1kF-D63r8-FJ5Qr-0E54L-4LdRK" Then
            Return TimeSpan.FromDays(1857)
        End If
        If licence = "G3H91-3foCo-ACKDP-X323n-mnyC6" Then
            Return TimeSpan.FromDays(1885)
        End If
        If licence = "4zjR4-m22Sp-3BhC0-Ny35C-52x15" Then
            Return TimeSpan.FromDays(1916)
        End If
        ' The whole string, hyphens included, must match. Each literal is five hyphen-separated
        ' groups of five mixed-case letters and digits, so a key entered without hyphens, with
        ' other separators or in different case falls through to the zero result.
        If licence = "J4cLE-1NGE6-9cFe1-OT1FX-TWSM9" Then
            Return TimeSpan.FromDays(1946)
        End If
        If licence = "pH0R1-nes92-2275C-4Cg3S-PWNQF" Then
            Return TimeSpan.FromDays(1977)
        End If
        If licence = "AS7YD-KIX48-1887U-5m609-m2UkV" Then
            Return TimeSpan.FromDays(2007)
        End If
        If licence = "WSQY8-01l6u-3QE6Z-826V1-HT5i5" Then
            Return TimeSpan.FromDays(2038)
        End If
        If licence = "56cmj-GMKnU-D3RQI-K4o3j-69GWZ" Then
            Return TimeSpan.FromDays(2069)
        End If
        If licence = "KI1ei-m4uj3-O6SGY-Xr0W6-7ws6i" Then
            Return TimeSpan.FromDays(2099)
        End If
        If licence = "AaxqJ-2DAMI-8Am7Q-51LXO-bZF71" Then
            Return TimeSpan.FromDays(2130)
        End If
        If licence = "6rh9D-aGCPM-SJI1q-wks74-yjZq4" Then
            Return TimeSpan.FromDays(2160)
        End If
        If licence = "p9j71-G83Gl-Q6CQF-QJ4B8-U6p21" Then
            Return TimeSpan.FromDays(2191)
        End If
        If licence = "EjdXL-5QXQJ-nTCe8-Gc7s7-RwM4p" Then
            Return TimeSpan.FromDays(2222)
        End If
        If licence = "81Ip3-FMZY5-R7RHt-7ljDS-uuiMS" Then
            Return TimeSpan.FromDays(2250)
        End If
        If licence = "1A2mP-07KA3-rSbOj-9d4Pl-ybV6X" Then
            Return TimeSpan.FromDays(2281)
        End If
        If licence = "ebS1Y-TQtJ8-IA8vC-92VpB-Gt25I" Then
            Return TimeSpan.FromDays(2311)
        End If
        If licence = "5x2wU-R0B07-J0fCL-92fJK-qOx14" Then
            Return TimeSpan.FromDays(2342)
        End If
        If licence = "RG3fl-8Lh3h-790I0-88QH4-5U9G0" Then
            Return TimeSpan.FromDays(2372)
        End If
        ' Lookup is a linear scan. A key this far down is reached only after every earlier literal
        ' has been compared and has failed, so cost grows with position, up to 128 comparisons for
        ' the last entry or for any input that matches nothing.
        If licence = "KDF0Q-tYBKE-4VK8B-EST1S-Bt3Vp" Then
            Return TimeSpan.FromDays(2403)
        End If
        If licence = "ZK3SZ-1PKIY-Gp4Q8-Vcxg3-1pNRM" Then
            Return TimeSpan.FromDays(2434)
        End If
        If licence = "47l9S-pd9Yd-2WNcx-qJi66-V4VnD" Then
            Return TimeSpan.FromDays(2464)
        End If
        If licence = "VUsw1-XJba8-FZzP1-j9v4A-6oAhG" Then
            Return TimeSpan.FromDays(2495)
        End If
        If licence = "8K6Bm-0A31A-7w9CP-M3GU3-UCX5t" Then
            Return TimeSpan.FromDays(2525)
        End If
        If licence = "urRaX-n1Z0U-ZezCR-v6EGT-JFM9T" Then
            Return TimeSpan.FromDays(2556)
        End If
        If licence = "89i21-T4GL8-C1bRD-P836f-Pu4F2" Then
            Return TimeSpan.FromDays(2587)
        End If
        ' 2616 is 29 days after 2587, the short step in this stretch of twelve entries.
        If licence = "NDHS2-m8RU1-8jm5Y-L7aH0-O3cQ5" Then
            Return TimeSpan.FromDays(2616)
        End If
        If licence = "hC2nz-YK522-AW7AI-WVO5W-62212" Then
            Return TimeSpan.FromDays(2647)
        End If
        If licence = "4H271-U7H8X-92Ix8-HZARV-OFhd3" Then
            Return TimeSpan.FromDays(2677)
        End If
        If licence = "VDMQ2-p1h68-5JaLb-ut7Z8-bfTlW" Then
            Return TimeSpan.FromDays(2708)
        End If
        If licence = "tI05P-h3OTu-lsK00-02r0d-bSfAG" Then
            Return TimeSpan.FromDays(2738)
        End If
        If licence = "65t7j-653Yl-mT53A-8VJf8-g5UN9" Then
            Return TimeSpan.FromDays(2769)
        End If
        If licence = "4vHtG-xFWtZ-4h1aR-UOC71-4bN33" Then
            Return TimeSpan.FromDays(2800)
        End If
        If licence = "1pB7d-P3t1n-ayQZT-1bKS1-LK70G" Then
            Return TimeSpan.FromDays(2830)
        End If
        If licence = "N3X20-WPOiO-8S6b8-fT7L6-HI7k8" Then
            Return TimeSpan.FromDays(2861)
        End If
        If licence = "tWr2W-aqE6V-Hbpm3-Owd2u-7KUCQ" Then
            Return TimeSpan.FromDays(2891)
        End If
        If licence = "kSmT4-JU0Yh-PNEKp-6NfV2-Ez0K3" Then
            Return TimeSpan.FromDays(2922)
        End If
        If licence = "0BXtM-C5QRG-Bq74e-3V3ET-CJbeD" Then
            Return TimeSpan.FromDays(2953)
        End If
        ' 2981 follows 2953 by 28 days, keeping the twelve-entry spacing of the short steps.
        If licence = "pM8qW-Yy6A2-xHNXJ-XkLP5-DCn0F" Then
            Return TimeSpan.FromDays(2981)
        End If
        If licence = "69nC6-84U5g-Ymp3q-6GvWX-iK3sA" Then
            Return TimeSpan.FromDays(3012)
        End If
        If licence = "z4NBL-MT09c-351D1-49p33-PoZHH" Then
            Return TimeSpan.FromDays(3042)
        End If
        If licence = "EtbWF-278ZZ-mJD1N-O3I0X-2XKzA" Then
            Return TimeSpan.FromDays(3073)
        End If
        If licence = "J9aVZ-0WZh0-aDl18-w46IQ-RQNV6" Then
            Return TimeSpan.FromDays(3103)
        End If
        If licence = "KQ66l-96UIc-FYMF9-o2c9Y-ON0dT" Then
            Return TimeSpan.FromDays(3134)
        End If
        If licence = "3sG37-T3H6Y-FDx72-tSL70-BKj8R" Then
            Return TimeSpan.FromDays(3165)
        End If
        If licence = "IGEAA-kfo6c-7Bq36-ML31Q-D2055" Then
            Return TimeSpan.FromDays(3195)
        End If
        If licence = "r3CxG-Hr5KQ-qBLI6-07gK3-6XalE" Then
            Return TimeSpan.FromDays(3226)
        End If
        If licence = "SQ6o1-1HJA9-2nqQ6-9jwxY-6eN1O" Then
            Return TimeSpan.FromDays(3256)
        End If
        If licence = "lCF2Z-5vMNO-L9A4C-iJ00J-QODQe" Then
            Return TimeSpan.FromDays(3287)
        End If
        If licence = "38624-AQ0J1-3KvB6-A9mni-LkO6A" Then
            Return TimeSpan.FromDays(3318)
        End If
        ' 3346 is 28 days past 3318, again twelve entries after the previous short step.
        If licence = "J4mw5-vaw7d-Di5zF-lar2d-r3rAa" Then
            Return TimeSpan.FromDays(3346)
        End If
        If licence = "oKY9Y-BXAQX-QfVc9-UYTwI-KuURP" Then
            Return TimeSpan.FromDays(3377)
        End If
        If licence = "2Sj1o-gHIRL-UppNb-k5r6Z-U7vVZ" Then
            Return TimeSpan.FromDays(3407)
        End If
        If licence = "DTA19-1hHW5-JVRR5-Io4DQ-t2VgH" Then
            Return TimeSpan.FromDays(3438)
        End If
        If licence = "gKDej-QeWIY-eIp28-uYTjX-4TYIi" Then
            Return TimeSpan.FromDays(3468)
        End If
        If licence = "S7JnV-r5B4V-7FQp0-0F680-26Xo7" Then
            Return TimeSpan.FromDays(3499)
        End If
        If licence = "A96Ys-FXglu-YR0NE-56S53-r2j3k" Then
            Return TimeSpan.FromDays(3530)
        End If
        If licence = "XFEIG-V4US0-62DY0-ktmUf-f2WU5" Then
            Return TimeSpan.FromDays(3560)
        End If
        If licence = "Gj365-O8BuP-7EXV1-UZ4F8-QZ6rR" Then
            Return TimeSpan.FromDays(3591)
        End If
        If licence = "LO6B6-bR5SM-U7ZVU-r04ug-38798" Then
            Return TimeSpan.FromDays(3621)
        End If
        If licence = "x0LRP-f0FfR-JD82H-cYHEP-W8Z3B" Then
            Return TimeSpan.FromDays(3652)
        End If
        If licence = "DRl6x-HDX18-t7tJZ-8T5R0-196Lj" Then
            Return TimeSpan.FromDays(3683)
        End If
        ' The short step at 3711 (28 days after 3683) keeps the same twelve-entry spacing.
        If licence = "oAqIW-XN8NJ-j1PEC-zW7Y3-L31EH" Then
            Return TimeSpan.FromDays(3711)
        End If
        If licence = "70330-Uh4P8-Ivl3N-DRWZN-605J6" Then
            Return TimeSpan.FromDays(3742)
        End If
        If licence = "w4WNM-f9824-LxMJB-AQE4Q-HTBKO" Then
            Return TimeSpan.FromDays(3772)
        End If
        If licence = "N0N3N-VZ5BA-lH007-yUSCP-MMFS9" Then
            Return TimeSpan.FromDays(3803)
        End If
        If licence = "74430-ehTdx-N84I1-vxJ6U-UZzgQ" Then
            Return TimeSpan.FromDays(3833)
        End If
        If licence = "O6xFO-VD6w8-Z1V02-2QXkA-AJSuZ" Then
            Return TimeSpan.FromDays(3864)
        End If
        If licence = "1qC3H-6UH65-N6toK-5bZT8-Hj6S6" Then
            Return TimeSpan.FromDays(3895)
        End If
        If licence = "GY448-72Tf5-XI9x4-0YiUC-wo2OR" Then
            Return TimeSpan.FromDays(3925)
        End If
        If licence = "Q918L-9HV64-4m64a-nYDqM-3J4Y5" Then
            Return TimeSpan.FromDays(3956)
        End If
        If licence = "0ERY7-8Z37M-QXw1j-u54SQ-0lIWv" Then
            Return TimeSpan.FromDays(3986)
        End If
        If licence = "rsDpZ-5OPK8-eMVri-9giBW-MSGKB" Then
            Return TimeSpan.FromDays(4017)
        End If
        If licence = "CFC2Q-aHG67-EOC8G-63pSP-N9VGt" Then
            Return TimeSpan.FromDays(4048)
        End If
        ' 4077 is 29 days after 4048, the last short step in the table.
        If licence = "Y878h-WDH9L-29jQM-KtLPw-cWUD8" Then
            Return TimeSpan.FromDays(4077)
        End If
        If licence = "D8Ss3-q0wC7-L3UI9-KlRar-Y1ifF" Then
            Return TimeSpan.FromDays(4108)
        End If
        If licence = "dvdET-1Z7eI-6TOa2-bgPaF-L4706" Then
            Return TimeSpan.FromDays(4138)
        End If
        If licence = "2Yz8O-XBLGr-Nbg77-kQXQ4-3DGUU" Then
            Return TimeSpan.FromDays(4169)
        End If
        If licence = "O2ZMQ-Z1383-4GXAa-Xh289-KaKY1" Then
            Return TimeSpan.FromDays(4199)
        End If
        If licence = "YMj66-XV456-v9rWi-F9YM2-FCcW5" Then
            Return TimeSpan.FromDays(4230)
        End If
        If licence = "nWlI1-2DU7S-TT3M3-PLCT2-0k4Jt" Then
            Return TimeSpan.FromDays(4261)
        End If
        If licence = "CD0x1-7YP5U-3nGm6-uBXEC-PmXYY" Then
            Return TimeSpan.FromDays(4291)
        End If
        If licence = "AXpo5-D0qIx-R3PT1-00BPu-xMxZ1" Then
            Return TimeSpan.FromDays(4322)
        End If
        If licence = "4TR98-DYmff-23cAg-f8Ag5-q7FQX" Then
            Return TimeSpan.FromDays(4352)
        End If
        ' Last and longest entry, reached only after all 127 earlier literals have failed. If this
        ' test fails too, control drops to End Function and the function yields TimeSpan.Zero, the
        ' default for its return type.
        If licence = "M3pjN-9L5CE-MT25h-ITiQ4-N79A7" Then
            ' 4383 is 31 days past 4352 and ends the strictly rising sequence. Block order affects
            ' results only when literals repeat, but keeping new entries in rising day order
            ' preserves the table's sorted layout.
            Return TimeSpan.FromDays(4383)
        End If

    End Function
End Class
