Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility

    ''' <summary>
    ''' Maps a licence key to the length of the licence it grants, as a TimeSpan of whole days. The
    ''' result is a duration, not an end date, so the caller has to add it to a start date itself.
    ''' Any key not listed comes back as TimeSpan.Zero, because Nothing for a TimeSpan is its
    ''' default value. Callers should therefore treat a zero span as "not licensed" rather than
    ''' expect Nothing or an exception. A Nothing argument compares equal to an empty string under
    ''' Visual Basic string comparison, so it matches no key and also returns zero.
    ''' </summary>
    Public Function licencedates(ByVal licence As String) As TimeSpan
        ' Keys are matched as whole strings in the order listed, and the first match wins. A key
        ' added twice would never reach its later branch, so every key must stay unique. Leading
        ' or trailing spaces, or a missing dash, prevent a match because nothing is trimmed or
        ' normalised here. Whether letter case matters follows the project's Option Compare
        ' setting, since the plain = operator is used.
        If licence = "GHT6Z-Ht68E-TGZ54-E43RF" Then
            ' This first key has four dash-separated groups while all later ones have five. Any
            ' check on key length or format done before this call has to accept both shapes, or
            ' this key becomes unusable.
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(120)
            ' Returning inside the branch ends the function, so no later ElseIf is tested once a
            ' key matches. The 120 days equal 31 + 28 + 31 + 30, the lengths of January to April
            ' in a non-leap year. This is the point where the month-by-month chain below begins,
            ' which is why the next step adds 31 for May.
            Return timeInDays
        ElseIf licence = "KBR6Q-b0jnR-Rw067-9QWAn-5x30C" Then
            ' From here each period grows by one calendar month's worth of days: steps of 31, 30
            ' or 28 days. For example, 120 + 31 = 151 and 151 + 30 = 181. A new key inserted
            ' between two others must keep this ascending order for the chain to stay readable.
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(151)
            ' 151 is five months, ending with May. Each branch declares its own timeInDays, and
            ' the name can repeat because every If, ElseIf and Else block in Visual Basic has its
            ' own scope. The variable lives only until the Return that follows, so no value
            ' carries over from one branch to another.
            Return timeInDays
        ElseIf licence = "YaAxF-7SG3m-OHb01-V4P74-V32v2" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(181)
            ' 181 = 151 + 30, the June step, giving six months. The local variable only names the
            ' span. Returning TimeSpan.FromDays(181) directly would hand callers the same value,
            ' so the two-line pattern can be kept or collapsed without any visible effect.
            Return timeInDays
        ElseIf licence = "u741f-6Y1ir-YI052-k7S2U-oLLhY" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(212)
            ' 212 = 181 + 31 for July, seven months. July and August are the only two back-to-back
            ' 31-day months within a calendar year, which is why this step and the next one both
            ' add 31.
            Return timeInDays
        ElseIf licence = "PPHt9-WnNNw-244YD-31Tbi-G9q91" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(243)
            ' 243 = 212 + 31 for August. TimeSpan.FromDays takes a Double, but every literal here
            ' is a whole number. The span therefore holds an exact count of days, and its
            ' TotalDays reads back as 243 with no fractional hours.
            Return timeInDays
        ElseIf licence = "6NEww-BOL0U-GvN2T-6JIUV-BKJPG" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(273)
            ' 273 = 243 + 30 for September, nine months.
            Return timeInDays
        ElseIf licence = "NAWD3-JUcET-9KhFa-5807W-7FUDp" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(304)
            ' 304 = 273 + 31 for October, and the next step adds 30 for November (334), giving ten
            ' and eleven months.
            Return timeInDays
        ElseIf licence = "pkvX3-2216E-4iz19-8YTBR-Y0BS7" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(334)
            Return timeInDays
        ElseIf licence = "X3PL1-TA1S8-KC28R-8wUMB-OV189" Then
            ' 365 days is the one-year point. Later whole-year marks are 730, 1095 and 1461, so a
            ' key's position in the chain shows the number of months it grants.
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(365)
            ' 365 closes the first twelve months with December's 31 days. A caller that adds this
            ' span to a start date lands on the same calendar day a year later only if no 29
            ' February lies in between. Across a leap day it lands one day short, because the span
            ' is a fixed 365 days and not a calendar year.
            Return timeInDays
        ElseIf licence = "Y1OHS-XJXS9-TQ8Y7-Y9qMX-cYFBN" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(396)
            ' 396 = 365 + 31, January of the second year, thirteen months.
            Return timeInDays
        ElseIf licence = "f0x4P-XNWe3-FZUl2-1M6T5-R0Z9s" Then
            ' This step is 28 days (396 to 424), which matches a February in the month sequence.
            ' Step sizes are therefore not uniform and cannot be rebuilt as a simple multiple of a
            ' fixed month length.
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(424)
            Return timeInDays
        ElseIf licence = "eYLU6-TR18B-1PJdD-lDDX4-96f3D" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(455)
            ' 455 = 424 + 31 for March of the second year. From here the second year repeats the
            ' 31/30 pattern of the first. Each key's span is the previous key's span plus the
            ' length of the one month it adds.
            Return timeInDays
        ElseIf licence = "F4LBU-1WMKf-jkBHK-RRZrC-a8eUN" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(485)
            Return timeInDays
        ElseIf licence = "T0DNQ-L1r2L-x81hB-ZnGa9-9WpW9" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(516)
            Return timeInDays
        ElseIf licence = "5bO9O-S3Fn3-0D51x-4DfZ9-cpT1L" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(546)
            Return timeInDays
        ElseIf licence = "08Kqj-2XAcM-E4B08-K33Yb-8H5yY" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(577)
            Return timeInDays
        ElseIf licence = "3NMZS-QL22Q-KHSX0-1fB71-1aAK4" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(608)
            Return timeInDays
        ElseIf licence = "R4Xk8-8Xred-2P8G5-AuI0i-20U1S" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(638)
            Return timeInDays
        ElseIf licence = "bDNWx-5p62n-783uL-j1IGL-9d8yW" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(669)
            Return timeInDays
        ElseIf licence = "FvJAm-OIFr2-CO6O2-sBGy5-48W9S" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(699)
            Return timeInDays
        ElseIf licence = "1z11B-a9v72-wVpLA-Q1L73-4n0p1" Then
            ' 730 days is two years of 365 days, with no leap day added yet.
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(730)
            ' After 730 the third year begins, so the next key is 730 + 31 = 761 for January.
            Return timeInDays
        ElseIf licence = "9BL60-IBZj9-v6v1B-ByVjT-87IHK" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(761)
            Return timeInDays
        ElseIf licence = "1TR2X-YYL41-06YDS-7rJGa-2PSQJ" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(789)
            ' 789 = 761 + 28. February of the third year still has 28 days, so the third year adds
            ' exactly 365 and ends at 1095 = 3 × 365.
            Return timeInDays
        ElseIf licence = "406Ag-jaOS8-FOC9E-I39ag-5A0wN" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(820)
            Return timeInDays
        ElseIf licence = "TYMYY-i81W1-zH4M1-7wCpD-I5c83" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(850)
            Return timeInDays
        ElseIf licence = "b8KRA-387B3-F9T71-kf06C-96TYB" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(881)
            Return timeInDays
        ElseIf licence = "5zuGp-6M6HS-Pz77r-1pKRH-62G1C" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(911)
            Return timeInDays
        ElseIf licence = "0RSgz-2Tnsm-3IbIO-w99Jn-5T7c0" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(942)
            Return timeInDays
        ElseIf licence = "R5Tm2-hV2P6-x2ZSS-W3A02-5s5Rw" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(973)
            Return timeInDays
        ElseIf licence = "268wK-Gcsjx-1jmFW-K8yN9-WxHJL" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1003)
            Return timeInDays
        ElseIf licence = "AM93c-I51H2-4P2j7-1SC5O-9GrQk" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1034)
            Return timeInDays
        ElseIf licence = "U4JnQ-cn0vO-3M2jA-IrfGU-WdHEG" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1064)
            Return timeInDays
        ElseIf licence = "88XUF-s54UF-85tPZ-9XqJZ-Z68LE" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1095)
            ' 1095 closes the thirty-sixth month. Up to this key no leap day has entered the
            ' chain, so each whole-year mark so far is an exact multiple of 365.
            Return timeInDays
        ElseIf licence = "0F7F8-unMWd-CPqW4-U9363-16Odl" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1126)
            Return timeInDays
        ElseIf licence = "3p17v-DceGk-CZPLB-le29Z-Ks53o" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1155)
            ' 1155 = 1126 + 29 is the first 29-day step, the February of the fourth year. This one
            ' extra day is why the four-year mark further down is 1461 and not 1460, and why every
            ' later year mark carries at least one leap day.
            Return timeInDays
        ElseIf licence = "7CZ2o-S51PW-OM5hr-9P2Va-E719E" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1186)
            ' 1186 = 1155 + 31 for March of the fourth year. The rest of that year follows the
            ' usual month lengths up to 1461.
            Return timeInDays
        ElseIf licence = "RATwb-vpXoV-G54uW-05YQ7-BU564" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1216)
            Return timeInDays
        ElseIf licence = "2CuT4-j8LSl-n79PF-2UDR0-Nt8j5" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1247)
            Return timeInDays
        ElseIf licence = "H0PLG-gwY2S-3WIBW-b4OSC-N20lK" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1277)
            Return timeInDays
        ElseIf licence = "r8328-i5l8e-TwLt0-UVS43-2WtTO" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1308)
            Return timeInDays
        ElseIf licence = "dIMmd-5AV0W-631k7-1I6jj-6A9nX" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1339)
            Return timeInDays
        ElseIf licence = "17qiB-0UA9r-26F74-btNY1-wW82X" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1369)
            Return timeInDays
        ElseIf licence = "H363u-4LApd-s0zJ7-5qN6c-bRJ7t" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1400)
            Return timeInDays
        ElseIf licence = "32T0m-X203F-6KWI1-sciK6-2LY51" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1430)
            Return timeInDays
        ElseIf licence = "wZFHw-XWi1t-959iN-0Y2QM-5I6w7" Then
            ' 1461 days is four years including one leap day (4 × 365 + 1). From this point the
            ' whole-year marks carry extra leap days rather than staying multiples of 365.
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1461)
            Return timeInDays
        ElseIf licence = "1SIOV-U07eN-5NHfj-29ORY-F8Qj6" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1492)
            Return timeInDays
        ElseIf licence = "2Dv0O-O4H14-R30Ar-ggfIh-W2218" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1520)
            ' 1520 = 1492 + 28. February of the fifth year is back to 28 days, so the fifth year
            ' adds exactly 365, and 1826 = 1461 + 365.
            Return timeInDays
        ElseIf licence = "bJBXL-2UJwH-IK4VK-08RvN-X6VjY" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1551)
            Return timeInDays
        ElseIf licence = "b8366-vS1Qw-LSp43-4hN06-5Cc25" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1581)
            Return timeInDays
        ElseIf licence = "S00N7-BTAw0-6xV22-SmgSD-SLxNV" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1612)
            Return timeInDays
        ElseIf licence = "MS295-4LMVT-cR6JJ-VPAhy-VXm26" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1642)
            Return timeInDays
        ElseIf licence = "rED8D-yF7MM-rEpAY-5t6D0-83hL0" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1673)
            Return timeInDays
        ElseIf licence = "87EyJ-yUdgL-jt5Zh-SS84C-009j2" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1704)
            Return timeInDays
        ElseIf licence = "4G80O-dOl2v-R6U61-W75lL-5Q1fU" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1734)
            Return timeInDays
        ElseIf licence = "SJg31-0P2F6-AGMgF-C9D7w-g1Z00" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1765)
            Return timeInDays
        ElseIf licence = "Ht8eE-wH8W0-TQx03-2O3lh-4RaRI" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1795)
            Return timeInDays
        ElseIf licence = "FTNis-lhv4y-64X9J-Dn42n-KJ5Ii" Then
            ' 1826 days is five years, or 5 × 365 + 1.
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1826)
            ' The whole-year marks that follow are 2191 (6 × 365 + 1) and 2556 (7 × 365 + 1). The
            ' leap-day count stays at one until the eighth year's February.
            Return timeInDays
        ElseIf licence = "MI36B-mKCUo-Dbwth-Q24Sh-5K3h0" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1857)
            Return timeInDays
        ElseIf licence = "BnQrM-Kd77M-7MXjI-25l3e-IZ38L" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1885)
            ' 1885 = 1857 + 28, the February of the sixth year, an ordinary 28-day month.
            Return timeInDays
        ElseIf licence = "H7uj7-02X2E-15vC7-XY335-j2SXR" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1916)
            Return timeInDays
        ElseIf licence = "0966V-oKU42-Au0uy-8whP3-YYhzg" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1946)
            Return timeInDays
        ElseIf licence = "22eK3-0HPTY-N4k75-8Ow8B-L1GLC" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(1977)
            Return timeInDays
        ElseIf licence = "VqJ13-1jf84-G175U-U9221-6NPdC" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2007)
            Return timeInDays
        ElseIf licence = "ZRWA7-LJYSK-XjpcY-7f53A-8o38u" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2038)
            Return timeInDays
        ElseIf licence = "o0ZyO-T18T9-j3f9M-pSUTD-ZYGBB" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2069)
            Return timeInDays
        ElseIf licence = "N1WNq-LAt92-1VldP-nIDVF-TcaIX" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2099)
            Return timeInDays
        ElseIf licence = "9a83J-39v31-619IL-48oF9-D065B" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2130)
            Return timeInDays
        ElseIf licence = "mWyGU-HfakV-HZX4s-nY7Ee-dsV12" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2160)
            Return timeInDays
        ElseIf licence = "EivNZ-BZ2mU-GOc2l-P4GSU-nU02q" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2191)
            ' 2191 = 6 × 365 + 1 closes the seventy-second month.
            Return timeInDays
        ElseIf licence = "94932-gxWEw-b0YDH-JS44U-9wDV0" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2222)
            Return timeInDays
        ElseIf licence = "V59yK-9A0jS-1WXQR-B81pg-QfSOu" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2250)
            Return timeInDays
        ElseIf licence = "GSU38-ZxZCs-L8BW3-A9RQT-FzQOq" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2281)
            Return timeInDays
        ElseIf licence = "tVXhS-AY07k-WT4W8-705SB-P0Zep" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2311)
            Return timeInDays
        ElseIf licence = "qG1z8-8bI8l-0N8O4-5VXFQ-0J8BI" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2342)
            Return timeInDays
        ElseIf licence = "8qTdu-Z80L4-xLxZ0-444mF-L8deG" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2372)
            Return timeInDays
        ElseIf licence = "KMRcE-qgUnI-mEH77-To12c-6UP2M" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2403)
            Return timeInDays
        ElseIf licence = "F07K4-6Ic1D-JY463-NKQn7-uBZjC" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2434)
            Return timeInDays
        ElseIf licence = "6eRTA-7UCmX-21bOR-7pL4k-Wn5E3" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2464)
            Return timeInDays
        ElseIf licence = "ZsV7H-8831Y-Z6LP5-PNCY8-2Wd50" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2495)
            Return timeInDays
        ElseIf licence = "B4YgC-IE5ZO-PNWc5-8T1Pq-XWDHa" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2525)
            Return timeInDays
        ElseIf licence = "VU8z5-IHuSl-Wr2tH-dSM8D-851d5" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2556)
            ' 2556 = 7 × 365 + 1 closes the eighty-fourth month, the last year mark with only one
            ' leap day.
            Return timeInDays
        ElseIf licence = "EDkcr-0B54W-2SX53-5N299-hrWRV" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2587)
            Return timeInDays
        ElseIf licence = "XIfkQ-8O35G-iO4ge-EVU1n-Yxj2k" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2616)
            ' 2616 = 2587 + 29 is the second 29-day step, in the eighth year's February. Together
            ' with the fourth-year step, this puts leap Februaries every fourth year of the chain:
            ' in the fourth, eighth and twelfth years.
            Return timeInDays
        ElseIf licence = "BSBGX-BL0X7-b9B90-RTy8V-I2MX2" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2647)
            Return timeInDays
        ElseIf licence = "61C1I-kJCsM-53F89-3JLoi-44MEC" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2677)
            Return timeInDays
        ElseIf licence = "lT5FY-jZD7K-f9DVl-R2D8B-Z390t" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2708)
            Return timeInDays
        ElseIf licence = "3873b-9vjAK-f03ep-jKZLr-QSomA" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2738)
            Return timeInDays
        ElseIf licence = "b5QoX-D2wC0-5A1P9-tHEL1-b3V4D" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2769)
            Return timeInDays
        ElseIf licence = "A4W2X-IK34J-h40GF-cSWLH-A92L0" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2800)
            Return timeInDays
        ElseIf licence = "B01SY-4NeRB-6s8mN-uU52t-0k4M1" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2830)
            Return timeInDays
        ElseIf licence = "33nMX-zFD0S-QBM97-yZf4F-110K7" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2861)
            Return timeInDays
        ElseIf licence = "3VtX3-OQOA9-66119-2WqJC-T6OB5" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2891)
            Return timeInDays
        ElseIf licence = "WP4XR-dLEC2-jC8mz-48y17-0TwcG" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2922)
            ' 2922 = 8 × 365 + 2 closes the ninety-sixth month. It is the first year mark that
            ' carries two leap days.
            Return timeInDays
        ElseIf licence = "0Oq3H-A42j3-l8Aqe-11G4x-3Ma85" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2953)
            Return timeInDays
        ElseIf licence = "332U0-U3rEz-mn763-AW34I-LxU93" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(2981)
            Return timeInDays
        ElseIf licence = "1DAXA-LSf8V-EBYWL-Z536H-8Lk74" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3012)
            Return timeInDays
        ElseIf licence = "UCEvm-r5P5g-Y9B9d-Of2J6-5634H" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3042)
            Return timeInDays
        ElseIf licence = "2KqDQ-48Zu8-2qJ2P-Vo5YA-6Map4" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3073)
            Return timeInDays
        ElseIf licence = "0E76t-6JvVV-B73O6-2PM1l-uF4lD" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3103)
            Return timeInDays
        ElseIf licence = "gD81X-2IknE-O3LTD-w5p1s-X2BR1" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3134)
            Return timeInDays
        ElseIf licence = "B6cQA-17S8Y-NID6P-84U6Y-B1r5T" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3165)
            Return timeInDays
        ElseIf licence = "OKP38-6786F-11DgZ-29xJW-UDQ9e" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3195)
            Return timeInDays
        ElseIf licence = "S7j8J-cwOJM-KFW1u-WDdmY-e6NMP" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3226)
            Return timeInDays
        ElseIf licence = "N66Gw-EFuxE-Bt7bi-3LmLV-1cx00" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3256)
            Return timeInDays
        ElseIf licence = "6142i-r8JTP-rsbLc-3U0Z8-XRrNM" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3287)
            ' 3287 = 9 × 365 + 2 closes the one hundred and eighth month.
            Return timeInDays
        ElseIf licence = "B215y-s8OQ5-T2qMK-p6mf1-xj8YM" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3318)
            Return timeInDays
        ElseIf licence = "x8G69-ImmT4-VXs5L-5srP5-MSNoE" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3346)
            ' 3346 = 3318 + 28, the tenth year's February, which has 28 days. The leap-day count
            ' therefore stays at two through 3652.
            Return timeInDays
        ElseIf licence = "e159v-425kG-He9z6-A0l3y-B4Ql1" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3377)
            Return timeInDays
        ElseIf licence = "WY7jp-F6G7I-0U4Jj-0eTaF-2764L" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3407)
            Return timeInDays
        ElseIf licence = "AYABQ-7R7mC-m5Fz6-32Zoc-0OVHI" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3438)
            Return timeInDays
        ElseIf licence = "4f733-3AOdT-q8IJO-Z7pa2-15Vi9" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3468)
            Return timeInDays
        ElseIf licence = "X4EOO-jItEk-UM0k4-Is9FV-m7HQs" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3499)
            Return timeInDays
        ElseIf licence = "XXa1R-HSLrT-88GFG-kgPS2-48a7x" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3530)
            Return timeInDays
        ElseIf licence = "4OTjS-EI0LQ-418eq-ZaVXJ-9Oo6H" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3560)
            Return timeInDays
        ElseIf licence = "sM382-YeqIb-35QwW-qRCi4-L87M9" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3591)
            Return timeInDays
        ElseIf licence = "21EY9-IfWT6-015ZG-33RAO-w87Za" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3621)
            Return timeInDays
        ElseIf licence = "FEX8i-by0p6-Bt5S1-ETCHY-IKA2p" Then
            ' 3652 days is ten years with two leap days (10 × 365 + 2).
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3652)
            Return timeInDays
        ElseIf licence = "gQ787-HVI0g-pW1Ev-Fp4BK-36CAj" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3683)
            Return timeInDays
        ElseIf licence = "tq4T3-E43sY-M8L44-dVvU7-Z92o4" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3711)
            ' 3711 = 3683 + 28, February of the eleventh year, again 28 days.
            Return timeInDays
        ElseIf licence = "LSgt2-V6yM7-ys098-L2T11-rQ8LL" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3742)
            Return timeInDays
        ElseIf licence = "3IQbX-Qq7Br-jTsps-7VQbV-Q7f87" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3772)
            Return timeInDays
        ElseIf licence = "iF164-3R6eQ-ZKU4B-lQ9nW-LnSm8" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3803)
            Return timeInDays
        ElseIf licence = "KPzEJ-0a55O-OOsEr-hUllD-87NBJ" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3833)
            Return timeInDays
        ElseIf licence = "P5U98-03HEj-UT016-iAZK1-3u76s" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3864)
            Return timeInDays
        ElseIf licence = "e6F5O-E1wl2-Fu4OQ-A98NO-3I11Z" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3895)
            Return timeInDays
        ElseIf licence = "uF3NY-OD73p-07460-On8C4-kFse7" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3925)
            Return timeInDays
        ElseIf licence = "7yC7j-k7M7K-BB2Ez-fRQI0-d2nwY" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3956)
            Return timeInDays
        ElseIf licence = "wRZea-FTQQa-2CyEw-99YTm-eJ6gJ" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(3986)
            Return timeInDays
        ElseIf licence = "H9O5s-Yg0y4-T0902-1SBU6-7zM1X" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(4017)
            ' 4017 = 11 × 365 + 2 closes the one hundred and thirty-second month.
            Return timeInDays
        ElseIf licence = "wUZBF-WBIG4-nD0Xp-2DUh1-WoXW1" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(4048)
            Return timeInDays
        ElseIf licence = "iV6MK-XL9BT-G42k8-64hlV-aBF0L" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(4077)
            ' 4077 = 4048 + 29 is the third and last 29-day step, in the twelfth year's February.
            ' It supplies the third leap day counted in 4383.
            Return timeInDays
        ElseIf licence = "2Vb1J-zzOhY-9mG77-KT24q-k4T9k" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(4108)
            Return timeInDays
        ElseIf licence = "c95NA-6i44N-aQw43-uMuEI-tCCaX" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(4138)
            Return timeInDays
        ElseIf licence = "OrJ98-bTK7B-B0Q62-UWYVM-57I7j" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(4169)
            Return timeInDays
        ElseIf licence = "2kWl9-4U39L-0j39H-3NB5W-vZO0K" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(4199)
            Return timeInDays
        ElseIf licence = "Eh7U7-fCFmO-9KxxA-pAN6c-4L359" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(4230)
            Return timeInDays
        ElseIf licence = "TdkH8-8cVN0-Qnk8K-739G8-6P597" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(4261)
            Return timeInDays
        ElseIf licence = "zERYf-lU123-23iFO-AE53O-9PTFO" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(4291)
            Return timeInDays
        ElseIf licence = "TJSCL-5S0tb-9XuB5-FtZuA-WKm70" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(4322)
            Return timeInDays
        ElseIf licence = "q9EV1-Z3XlB-i597g-771Y0-e6JYB" Then
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(4352)
            Return timeInDays
        ElseIf licence = "fmEK8-L51F6-Ws2Ob-800Um-OZRho" Then
            ' 4383 days is twelve years with three leap days (12 × 365 + 3). This is the longest
            ' period among the ordinary customer keys.
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(4383)
            ' 4383 is the one hundred and forty-fourth month and the end of the monthly chain.
            ' Every earlier key returns 4383 or less. A larger result can only come from the
            ' branch below, and a zero result only from the Else.
            Return timeInDays
        ElseIf licence = "DDwOb-CyOIU-do7gy-Y80pJ-8d3Tm" And Left(My.Application.Info.CompanyName, 3) = "GALVOTIX" Then
            ' This branch needs two conditions joined by And, which in Visual Basic does not
            ' short-circuit. Left(My.Application.Info.CompanyName, 3) is therefore evaluated for
            ' every input that reaches this test, whether or not the key matches. CompanyName is
            ' read from the assembly's company attribute. Left returns its first three characters,
            ' or the whole string when it is shorter, and an empty string when it is Nothing.
            Dim timeInDays As TimeSpan = TimeSpan.FromDays(31411)
            ' 31411 days is about 86 years (86 × 365.25 ≈ 31411.5), roughly seven times the
            ' 4383-day maximum of the other keys. A caller that adds this span to a start date
            ' must keep the sum at or below DateTime.MaxValue. Otherwise DateTime.Add throws
            ' ArgumentOutOfRangeException instead of returning a date.
            Return timeInDays
        Else : Return Nothing
        End If
    End Function
End Class
