Imports Microsoft.Office.Core

Partial Public Class Ribbon
    Implements IRibbonExtensibility

#Region "Licensing"

    ''' <summary>
    ''' Looks up an entered licence key in a fixed table and returns how long that licence runs, as
    ''' a duration rather than an end date. A key found in the table always yields at least 577
    ''' days, so a result of TimeSpan.Zero unambiguously means the key was not recognised. Callers
    ''' should test against TimeSpan.Zero instead of expecting an exception or Nothing.
    ''' </summary>
    Public Function licencedates_Test(licence As String) As TimeSpan
        ' Keys are matched by VB string equality on the exact text, with no trimming or
        ' normalisation, so a key with leading or trailing spaces, or with different dashes, falls
        ' through to the zero result. A Nothing argument equals an empty string under VB "=", so
        ' it raises no error and, since every key here is non-empty, also ends with zero.
        If licence = "7SpI8-5kYIk-4FfD5-TAY0a-0Jm0X" Then
            ' TimeSpan.FromDays builds the result from the whole-day literal, so the returned
            ' value has Days equal to that literal and no hours, minutes or seconds. A caller
            ' adding it to a DateTime moves the date by exactly that many days and keeps the time
            ' of day; for example, a start date plus this entry lands 577 days later. Returning
            ' here ends the method, so no later comparison runs once a key has matched.
            Return TimeSpan.FromDays(577)
        End If
        ' Durations rise by 28 to 31 days from one entry to the next. For example, 577 to 608 is
        ' 31 days and 608 to 638 is 30. New entries placed in this order keep the table sorted by
        ' duration.
        If licence = "OLATD-17B36-RWN42-EF9if-XN22P" Then
            ' Each entry is a separate If with an immediate Return, so the order of entries
            ' decides only how many comparisons a key costs, not which value it gets, as long as
            ' each key text appears once. If the same key text were listed twice, the first
            ' occurrence would always win and the later line could never be reached.
            Return TimeSpan.FromDays(608)
        End If
        If licence = "sfi9x-QGfLS-Cl92B-5FQZ2-dKF53" Then
            ' The "=" comparison on strings follows the project's Option Compare setting, which
            ' this file does not override. Under the default Binary mode it is case-sensitive, so
            ' a key typed with one letter in the wrong case does not match this entry. Under
            ' Option Compare Text the same key would match regardless of case.
            Return TimeSpan.FromDays(638)
        End If
        If licence = "8PBa0-8P9Y2-oZlwA-3Tt54-p46CE" Then
            Return TimeSpan.FromDays(669)
        End If
        If licence = "wA2c2-r1fE2-M09ST-R6MS4-EVhKq" Then
            ' The method reads and writes no field of Ribbon and keeps no record of earlier calls,
            ' so the same text always yields the same TimeSpan however often it is called and in
            ' whatever order.
            Return TimeSpan.FromDays(699)
        End If
        If licence = "9tOUq-ZKlvD-QXER7-9R6gK-yyWm3" Then
            ' A caller comparing two non-zero results can rank keys by how long they run, since a
            ' larger TimeSpan here always comes from a larger day literal.
            Return TimeSpan.FromDays(730)
        End If
        If licence = "WfACe-3x6LV-VkWW1-bz0jD-XPkbU" Then
            ' The first seven steps, from 577 to 789, add 212 days in steps of 31, 30, 31, 30, 31,
            ' 31 and then 28. Two 31-day steps in a row show that the table does not simply
            ' alternate 30 and 31.
            Return TimeSpan.FromDays(761)
        End If
        ' The step here is 28 days (761 to 789), the shortest in the table. The gaps are not
        ' uniform, so a duration cannot be worked out from an entry's position and has to be read
        ' from its own line.
        If licence = "BWy8f-4O5DS-hjKkz-h1W08-72423" Then
            Return TimeSpan.FromDays(789)
        End If
        If licence = "QZ6v6-OX0RG-HBmoW-He20E-13RIE" Then
            Return TimeSpan.FromDays(820)
        End If
        If licence = "234U5-MA3DY-L6lI0-UN24k-H9YMg" Then
            Return TimeSpan.FromDays(850)
        End If
        If licence = "GYBGO-F2RTI-JAFIY-vRFa1-tL0Iz" Then
            Return TimeSpan.FromDays(881)
        End If
        If licence = "rr6H1-lTT3c-4390N-1doW3-bGa56" Then
            Return TimeSpan.FromDays(911)
        End If
        If licence = "b8fRC-815U9-tZM26-uRt88-HLix5" Then
            Return TimeSpan.FromDays(942)
        End If
        If licence = "18o0O-FxN62-QH26s-Ft99E-BXKUK" Then
            ' 942 to 973 is a second 31-day step in a row after 911 to 942, the same double step
            ' that appears from 699 to 761.
            Return TimeSpan.FromDays(973)
        End If
        If licence = "7BVuI-9Me79-9866V-I2PR8-WEO4Y" Then
            Return TimeSpan.FromDays(1003)
        End If
        If licence = "I3hqN-EuH19-nz6W4-vDHr9-kD6TG" Then
            Return TimeSpan.FromDays(1034)
        End If
        If licence = "N7nQ3-gZ5FM-O6OA2-gG2dY-8f86G" Then
            Return TimeSpan.FromDays(1064)
        End If
        If licence = "vCh0M-lInZf-TuMjb-YABO9-LFaYf" Then
            Return TimeSpan.FromDays(1095)
        End If
        If licence = "xjx8X-01PD4-78pr1-A6s2g-a4rn1" Then
            Return TimeSpan.FromDays(1126)
        End If
        If licence = "ZbbNG-l8cQ0-aRF0i-MZlVb-1NAF7" Then
            ' Twelve steps after 789 the table reaches 1155, a total rise of 366 days. The steps
            ' run 31, 30, 31, 30, 31, 31, 30, 31, 30, 31, 31 and end with this 29-day step from
            ' 1126, one day longer than the 28-day step into 789.
            Return TimeSpan.FromDays(1155)
        End If
        If licence = "U2T81-0Few0-67Z58-9FBl2-Qr1S9" Then
            Return TimeSpan.FromDays(1186)
        End If
        If licence = "59bLL-38pCN-mLIw6-mH9DV-01X37" Then
            Return TimeSpan.FromDays(1216)
        End If
        If licence = "F427n-tppAL-N5OB6-BNOeJ-4p4jH" Then
            Return TimeSpan.FromDays(1247)
        End If
        If licence = "Jj1N6-XoB4h-SFCvq-D75R9-U94R8" Then
            Return TimeSpan.FromDays(1277)
        End If
        If licence = "8aBFf-T1y2W-co7Fc-M1KQK-3STYV" Then
            Return TimeSpan.FromDays(1308)
        End If
        If licence = "hW6cO-W76TA-Vj6yb-16Uj8-X769L" Then
            Return TimeSpan.FromDays(1339)
        End If
        If licence = "V9hmT-Dz1bY-FhLH6-J4Xiv-8tT7g" Then
            Return TimeSpan.FromDays(1369)
        End If
        If licence = "K27BW-71WoM-b0IQW-NxQb4-3IS2M" Then
            Return TimeSpan.FromDays(1400)
        End If
        If licence = "1V4c7-u6v8s-107Z3-DuV8n-5ZcPS" Then
            Return TimeSpan.FromDays(1430)
        End If
        If licence = "A1RQL-PkC9Z-u94c5-I3VFP-f4UZ0" Then
            Return TimeSpan.FromDays(1461)
        End If
        If licence = "Z2MLY-76Hwe-oJeEh-0s7eA-Wsd1T" Then
            Return TimeSpan.FromDays(1492)
        End If
        If licence = "U25Nf-AuERs-2hmbN-e8Q0h-48cHp" Then
            ' The 28-day step from 1492 to 1520 closes the next run of twelve steps. 1155 plus 365
            ' gives 1520, one day less than the 366 gained between 789 and 1155, so even the
            ' twelve-step runs differ in their totals.
            Return TimeSpan.FromDays(1520)
        End If
        If licence = "QtzVo-E5XJb-aXM5q-d9T1I-9ZKMu" Then
            Return TimeSpan.FromDays(1551)
        End If
        If licence = "3uX0k-pFfsO-eQ5P3-8EWz3-stA2G" Then
            Return TimeSpan.FromDays(1581)
        End If
        If licence = "1mM1m-4GRVs-q59Ae-3jMYo-KB8V7" Then
            Return TimeSpan.FromDays(1612)
        End If
        If licence = "E7S1g-sIMg1-2iGQF-YCNIK-X94IY" Then
            Return TimeSpan.FromDays(1642)
        End If
        If licence = "VILDR-Qsd40-BLD56-552T4-Kic27" Then
            Return TimeSpan.FromDays(1673)
        End If
        If licence = "LiJ4D-Be3E4-WJRDT-Gy579-NGZpl" Then
            Return TimeSpan.FromDays(1704)
        End If
        If licence = "W2X6v-8wmdW-SMv22-e5F7T-PP85e" Then
            Return TimeSpan.FromDays(1734)
        End If
        If licence = "9G26V-gPPXe-gomI1-g5hfA-q3zBS" Then
            Return TimeSpan.FromDays(1765)
        End If
        If licence = "57SRC-1PZCG-U48Xi-a7R68-2Fvm9" Then
            Return TimeSpan.FromDays(1795)
        End If
        If licence = "H2N17-7j6Dt-2Y876-6DBeD-5QMpE" Then
            ' Matching is a linear scan through the If statements. A key listed further down is
            ' compared with every key above it before reaching its own line, so the last entry
            ' costs one comparison per entry in the table, and an unknown key costs the same
            ' before falling through to zero.
            Return TimeSpan.FromDays(1826)
        End If
        If licence = "cpq1A-TaHVB-QqLOD-38fi1-7O3Zj" Then
            Return TimeSpan.FromDays(1857)
        End If
        If licence = "14aqc-EI3em-lJO93-5On0n-78PO3" Then
            ' 1857 to 1885 is again 28 days, and 1520 plus 365 gives 1885, the same twelve-step
            ' total as the run before it.
            Return TimeSpan.FromDays(1885)
        End If
        If licence = "K0242-SOxDJ-0ACRL-DcbL8-Axz14" Then
            Return TimeSpan.FromDays(1916)
        End If
        If licence = "6TRMV-UciIP-2n4oX-v47f5-8PATN" Then
            Return TimeSpan.FromDays(1946)
        End If
        If licence = "45ZoF-sj9SW-VAo9V-U6y7B-wR6eK" Then
            Return TimeSpan.FromDays(1977)
        End If
        If licence = "MB26F-F8C6K-eWhgU-1ChxA-W5HM9" Then
            Return TimeSpan.FromDays(2007)
        End If
        If licence = "1718A-K6J77-VI5Vm-Wu6q3-ZQ1iM" Then
            Return TimeSpan.FromDays(2038)
        End If
        If licence = "Es21h-fcGrH-SIRml-JIfdO-El89V" Then
            Return TimeSpan.FromDays(2069)
        End If
        If licence = "I11R8-hDUyu-11Ys9-SPi96-61FO3" Then
            Return TimeSpan.FromDays(2099)
        End If
        If licence = "HVY6H-3RFbR-08d0b-Er5yH-fTY7l" Then
            Return TimeSpan.FromDays(2130)
        End If
        If licence = "Tp819-S38Q9-B0735-Z2048-8wQVN" Then
            Return TimeSpan.FromDays(2160)
        End If
        If licence = "VYIOR-53Boh-jTDb2-GSE5B-S7G6z" Then
            Return TimeSpan.FromDays(2191)
        End If
        If licence = "e81Z3-C5GoT-rZvN1-3mzJ7-NURJ5" Then
            Return TimeSpan.FromDays(2222)
        End If
        If licence = "jPJ79-Dl7N3-BFFT9-4oyYE-tV2Gv" Then
            ' 2222 to 2250 is another 28-day step, and 1885 plus 365 reaches 2250.
            Return TimeSpan.FromDays(2250)
        End If
        If licence = "Oi376-F3I14-ymG64-UDMDq-LERF5" Then
            Return TimeSpan.FromDays(2281)
        End If
        If licence = "P2Zg5-4VNXt-M5I33-yD5D9-R0PaY" Then
            Return TimeSpan.FromDays(2311)
        End If
        If licence = "WD18t-LsGTX-4j5f3-D03vM-QCpCo" Then
            Return TimeSpan.FromDays(2342)
        End If
        If licence = "rSC1M-Hd2Ly-JY8E9-8RUlY-5Xj6s" Then
            Return TimeSpan.FromDays(2372)
        End If
        If licence = "CRFO5-SeaM0-K8mSm-h8ZdM-7l17S" Then
            Return TimeSpan.FromDays(2403)
        End If
        If licence = "4l0SL-9nELr-4T8Ko-DEl1K-X751V" Then
            Return TimeSpan.FromDays(2434)
        End If
        If licence = "WG9Rn-sG10e-19w9G-3WXbU-pS4aE" Then
            Return TimeSpan.FromDays(2464)
        End If
        If licence = "8wLpl-079Ii-XFtEg-XF1d6-FaZsG" Then
            Return TimeSpan.FromDays(2495)
        End If
        If licence = "qWGeJ-I59yA-TvRN1-79K6B-dXgDH" Then
            Return TimeSpan.FromDays(2525)
        End If
        If licence = "Pi46Y-W9G41-UC1Fp-OSG7j-ZV7Tr" Then
            Return TimeSpan.FromDays(2556)
        End If
        If licence = "19876-lDt8y-A857B-8fDdz-a2zIP" Then
            Return TimeSpan.FromDays(2587)
        End If
        If licence = "mFZ28-gfH76-wVVJc-D90AJ-9L31J" Then
            ' The short step here is 29 days, from 2587 to 2616. The twelve-step run from 2250 to
            ' 2616 totals 366, like the run from 789 to 1155.
            Return TimeSpan.FromDays(2616)
        End If
        If licence = "6uXPH-b3O2D-CL7o5-X6Ovz-IVRjq" Then
            Return TimeSpan.FromDays(2647)
        End If
        If licence = "aYVK7-AJQ26-F4XbM-O7OB2-HX1nA" Then
            Return TimeSpan.FromDays(2677)
        End If
        If licence = "QE7RH-92C76-8HIc0-9T1DS-VH9RA" Then
            Return TimeSpan.FromDays(2708)
        End If
        If licence = "Q2Xt0-C7XY1-QPd36-wj4u5-X7ZS4" Then
            Return TimeSpan.FromDays(2738)
        End If
        If licence = "F9B38-PZD2E-0A2q0-90y78-QMi3T" Then
            Return TimeSpan.FromDays(2769)
        End If
        If licence = "BS969-3Vls9-7QQ4L-T5ZD9-Zphq8" Then
            Return TimeSpan.FromDays(2800)
        End If
        If licence = "EK305-6M2Tp-4KWHW-h6lHU-50i8R" Then
            Return TimeSpan.FromDays(2830)
        End If
        If licence = "NXVJC-WOLJo-XdZ75-01fhC-ZZL79" Then
            Return TimeSpan.FromDays(2861)
        End If
        If licence = "vk6RN-MmOdX-xI44I-533wv-Sm3c0" Then
            Return TimeSpan.FromDays(2891)
        End If
        If licence = "n6GWx-s5yJP-QCJIk-39QM5-Da7GE" Then
            Return TimeSpan.FromDays(2922)
        End If
        If licence = "09dED-wN1O0-X98OH-UP38l-B8O8G" Then
            Return TimeSpan.FromDays(2953)
        End If
        If licence = "8w0IQ-sCJNQ-eQ5uh-06Z2X-EVZ7a" Then
            ' Every twelfth step in the table is short; 2953 to 2981 here is 28 days. Copying the
            ' previous step when adding an entry therefore does not reproduce the table's spacing,
            ' and the twelve steps from 2616 to 2981 total 365.
            Return TimeSpan.FromDays(2981)
        End If
        If licence = "TG30H-ULSP3-3OeyA-99Q45-2BegO" Then
            Return TimeSpan.FromDays(3012)
        End If
        If licence = "uSNFN-f2t8X-I6gJF-C7hZi-5ZRre" Then
            Return TimeSpan.FromDays(3042)
        End If
        If licence = "XE5JC-A0e7H-BWCat-G0VAI-1fSep" Then
            Return TimeSpan.FromDays(3073)
        End If
        If licence = "CZ3fj-4SQP7-T4Qx2-S3D0M-Hh0h7" Then
            Return TimeSpan.FromDays(3103)
        End If
        If licence = "i4Wbp-9Yf8d-E3Zfg-t6H1T-95Lla" Then
            Return TimeSpan.FromDays(3134)
        End If
        If licence = "8RY8k-2eHNQ-Gq4DR-B8wZZ-027BR" Then
            Return TimeSpan.FromDays(3165)
        End If
        If licence = "2U1PU-62QT1-6M6ON-HWR44-pr41V" Then
            Return TimeSpan.FromDays(3195)
        End If
        If licence = "RpcEr-WGNKS-mGGnD-WYFe3-1FoMG" Then
            Return TimeSpan.FromDays(3226)
        End If
        If licence = "B3vgW-mqP9u-5e07G-R4hBS-9SJVW" Then
            Return TimeSpan.FromDays(3256)
        End If
        If licence = "6K4hT-KPu6x-X2U88-G550B-DXv4L" Then
            Return TimeSpan.FromDays(3287)
        End If
        If licence = "B01Nw-Lsn60-R75lO-271Lc-X45H7" Then
            Return TimeSpan.FromDays(3318)
        End If
        If licence = "g0SGw-bFuW5-QY0Fr-wp5G9-08U1c" Then
            ' 3318 to 3346 is 28 days, and 2981 plus 365 gives 3346.
            Return TimeSpan.FromDays(3346)
        End If
        If licence = "P8p64-Yc1O6-bf384-ORs6T-I301H" Then
            Return TimeSpan.FromDays(3377)
        End If
        If licence = "3jMM3-R06MC-YRkXT-0xpS7-Og4Ut" Then
            Return TimeSpan.FromDays(3407)
        End If
        If licence = "0FJBG-MNRRL-K5JHn-PT5wH-AWG70" Then
            Return TimeSpan.FromDays(3438)
        End If
        If licence = "0LqRG-hKR0A-8FW90-z74I6-06YLq" Then
            Return TimeSpan.FromDays(3468)
        End If
        If licence = "L7yN8-O25ZW-A2Bk3-JE1sS-A1u79" Then
            Return TimeSpan.FromDays(3499)
        End If
        If licence = "Df9Nh-8Yf6S-8cH6g-EKO58-9DxG9" Then
            Return TimeSpan.FromDays(3530)
        End If
        If licence = "MQ3XR-e2D8V-3G5Q3-1Pm40-gIXyj" Then
            Return TimeSpan.FromDays(3560)
        End If
        If licence = "5YplD-VLtQr-ECv2u-WiMM0-5j5xi" Then
            Return TimeSpan.FromDays(3591)
        End If
        If licence = "GNYj4-Z5E5F-7JsPJ-WZcI5-dXj7N" Then
            Return TimeSpan.FromDays(3621)
        End If
        If licence = "5W2Y7-0XnCq-E072Z-AAWEJ-9c37k" Then
            Return TimeSpan.FromDays(3652)
        End If
        If licence = "LlRQR-gHYoS-Hr5A4-M6J48-1QIOX" Then
            Return TimeSpan.FromDays(3683)
        End If
        If licence = "R5BZk-Io8DH-5TOE2-UH7j5-3YETv" Then
            ' 3683 to 3711 is 28 days, closing another twelve-step run of 365 from 3346.
            Return TimeSpan.FromDays(3711)
        End If
        If licence = "F2NF7-57J6d-U494d-KnRHQ-SWOdW" Then
            Return TimeSpan.FromDays(3742)
        End If
        If licence = "52KVw-tthhB-kqkqQ-W58Q8-k3Z5f" Then
            Return TimeSpan.FromDays(3772)
        End If
        If licence = "Y5Gof-NQvD8-SAX20-AL30K-Ba2vU" Then
            Return TimeSpan.FromDays(3803)
        End If
        If licence = "7g9aF-mIHy1-jNtF6-5Hv89-RJA9Y" Then
            Return TimeSpan.FromDays(3833)
        End If
        If licence = "F7NPN-h81dc-nVOw6-68KVq-g3j7H" Then
            Return TimeSpan.FromDays(3864)
        End If
        If licence = "P6pDH-UePUO-mAxH6-E6DTZ-AEq4D" Then
            Return TimeSpan.FromDays(3895)
        End If
        If licence = "FQA3Y-TNMOD-NSld8-q4G0y-73d22" Then
            Return TimeSpan.FromDays(3925)
        End If
        If licence = "0BA6N-sS7P3-SoA90-uQKIv-1RA9g" Then
            Return TimeSpan.FromDays(3956)
        End If
        If licence = "VWcV1-00JT4-4vXlE-Ve7SU-hs1Qf" Then
            Return TimeSpan.FromDays(3986)
        End If
        If licence = "ZVSe2-8nM9F-tJP5z-1Y5mG-rpK2A" Then
            Return TimeSpan.FromDays(4017)
        End If
        If licence = "7M4f5-4WS8A-VAD61-i3880-pjfb3" Then
            Return TimeSpan.FromDays(4048)
        End If
        If licence = "87CuE-8N2rI-7n91g-jedeg-4JBMI" Then
            ' 4048 to 4077 is 29 days, and the run from 3711 to 4077 totals 366. It is the third
            ' run with that total, after 789 to 1155 and 2250 to 2616, with three runs of 365
            ' between each pair.
            Return TimeSpan.FromDays(4077)
        End If
        If licence = "D27DN-246DQ-scY9O-w004N-4XcbT" Then
            Return TimeSpan.FromDays(4108)
        End If
        If licence = "FpD3r-4200M-PqVE2-x10K0-d0Epd" Then
            Return TimeSpan.FromDays(4138)
        End If
        If licence = "cLc8B-FXoDF-QP39X-4S34X-95QwD" Then
            Return TimeSpan.FromDays(4169)
        End If
        If licence = "74Bur-6NM2D-l1UI3-IA5EJ-05MMZ" Then
            Return TimeSpan.FromDays(4199)
        End If
        If licence = "7Vu0Z-dJ7Y3-XQ7UV-ekBKR-LF1Pk" Then
            Return TimeSpan.FromDays(4230)
        End If
        If licence = "j97Qh-0Oj2f-kHYuD-J5pZw-Q8M7X" Then
            Return TimeSpan.FromDays(4261)
        End If
        If licence = "L3E1o-sBKmA-GO9Ya-73lht-Nph60" Then
            Return TimeSpan.FromDays(4291)
        End If
        If licence = "A4U4C-FAi9C-0AzMv-qVcU6-LUU85" Then
            Return TimeSpan.FromDays(4322)
        End If
        If licence = "PTUQm-8BM2V-j00WT-x2ZYN-cKW7S" Then
            Return TimeSpan.FromDays(4352)
        End If
        ' This is the longest duration in the table at 4383 days. A key that should be valid for
        ' longer than this needs its own entry, because nothing here extends or caps a duration.
        If licence = "7bRv5-fL87z-4ZfCF-M4V63-33ZCN" Then
            ' The table stops ten steps after 4077, 306 days further on, partway through a
            ' twelve-step run. A new entry beyond this one would continue that run rather than
            ' start a fresh one.
            Return TimeSpan.FromDays(4383)
        End If

        ' TimeSpan is a structure, so Nothing here yields its default value, TimeSpan.Zero, not a
        ' null reference. This zero is the only result for any key not listed above.
        Return Nothing
    End Function

#End Region

End Class
