''' <summary>
''' A Windows form that loads one company's figures from the comma-separated file named by the
''' shared `file_name`, lets the user check them, and turns them into an Altman Z-score text report.
''' Load copies every CSV field into shared `u…` variables and shows 11 of them in text boxes.
''' Button2 checks six of those boxes, then `czz` reads them plus the `mx` labels and the `ccb`
''' firm-type choice and builds the report in the shared `zzz`. Only after that is `Report_Form`
''' shown modally, so `zzz` is already complete when the dialog opens.
''' </summary>
Public Class Z_Scroe

    ''' <summary>
    ''' Closes the form and releases its controls; no figures are saved, so edits made in the text
    ''' boxes are lost.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Refresh()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Z_Scroe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Parses `file_name` row by row; `Using` is not used here, so the `Finally` block below is
        ' what closes the parser.
        Dim MyReader1 = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Dim currentRow As String()

        ' Only commas split fields, so a value containing a comma must be quoted in the file or
        ' every later column shifts by one.
        MyReader1.Delimiters = New String() {","}
        Try
        ' Every row overwrites the same shared variables, so with several rows the values that
        ' remain are those of the last row.
        While Not MyReader1.EndOfData
            currentRow = MyReader1.ReadFields()

            ' Fixed column layout: each row needs at least 138 fields (indices 0 to 137); a
            ' shorter row throws `IndexOutOfRangeException` and ends the load, and the `Finally`
            ' still closes the file.
            ucbw = currentRow(0)
            ucbx = currentRow(1)
            ucby = currentRow(2)
            ucb61 = currentRow(3)
            ucbz = currentRow(4)
            ucb2 = currentRow(5)
            ucb3 = currentRow(6)
            ucb11 = currentRow(7)
            ucb1 = currentRow(8)
            ucb29 = currentRow(9)
            ucb65 = currentRow(10)
            ucb66 = currentRow(11)
            ubs = currentRow(12)
            upl = currentRow(13)
            ucf = currentRow(14)
            ura = currentRow(15)
            uqr = currentRow(16)
            up1bs = currentRow(17)
            up1pl = currentRow(18)
            up1cf = currentRow(19)
            up1ra = currentRow(20)
            up1qr = currentRow(21)
            up2bs = currentRow(22)
            up2pl = currentRow(23)
            up2cf = currentRow(24)
            up2ra = currentRow(25)
            up2qr = currentRow(26)
            ucb36x = currentRow(27)
            ucb68 = currentRow(28)
            ucb1x = currentRow(29)
            ucb1y = currentRow(30)
            uhp1 = currentRow(31)
            ulp1 = currentRow(32)
            uhp2 = currentRow(33)
            ulp2 = currentRow(34)
            uhp3 = currentRow(35)
            ulp3 = currentRow(36)
            uhp4 = currentRow(37)
            ulp4 = currentRow(38)
            ut1 = currentRow(39)
            ut2 = currentRow(40)
            ut3 = currentRow(41)
            ut4 = currentRow(42)
            ut5 = currentRow(43)
            ut6 = currentRow(44)
            ut7 = currentRow(45)
            ut8 = currentRow(46)
            ut9 = currentRow(47)
            ucb60 = currentRow(48)
            ucb52 = currentRow(49)
            uxp1 = currentRow(50)
            uxp2 = currentRow(51)
            ucb10 = currentRow(52)
            ucb12 = currentRow(53)
            ucb13 = currentRow(54)
            ucb14 = currentRow(55)
            ucb15 = currentRow(56)
            ucb17 = currentRow(57)
            ucb18 = currentRow(58)
            ucb19 = currentRow(59)
            ucb20 = currentRow(60)
            ucb20x = currentRow(61)
            ucb20y = currentRow(62)
            ucb21 = currentRow(63)
            ucb21x = currentRow(64)
            ucb22 = currentRow(65)
            ucb6x = currentRow(66)
            ucb6y = currentRow(67)
            ucb36 = currentRow(68)
            ucb37 = currentRow(69)
            ucb38 = currentRow(70)
            ucb39 = currentRow(71)
            ucb30 = currentRow(72)
            ucb31 = currentRow(73)
            ucb32 = currentRow(74)
            ucb15x = currentRow(75)
            ucb13x = currentRow(76)
            ucb15y = currentRow(77)
            ucb33 = currentRow(78)
            ucb33x = currentRow(79)
            ucb34 = currentRow(80)
            ucb35 = currentRow(81)
            ucb40 = currentRow(82)
            ucb41 = currentRow(83)
            ucb42 = currentRow(84)
            ucb43 = currentRow(85)
            ucb43x = currentRow(86)
            ucb58 = currentRow(87)
            ucb44 = currentRow(88)
            ucb46 = currentRow(89)
            ucb47 = currentRow(90)
            ucb57 = currentRow(91)
            ucb48 = currentRow(92)
            ucb50 = currentRow(93)
            ucb49 = currentRow(94)
            ucb51 = currentRow(95)
            ucb67 = currentRow(96)
            ucb30x = currentRow(97)
            ucb15z = currentRow(98)
            ucb20z = currentRow(99)
            ucb69 = currentRow(100)
            ucb70 = currentRow(101)
            ucb8y = currentRow(102)
            ucb53 = currentRow(103)
            ucb21y = currentRow(104)
            ucb59 = currentRow(105)
            ucb73 = currentRow(106)
            ucb62 = currentRow(107)
            ucb63 = currentRow(108)
            ucb4 = currentRow(109)
            ucb5 = currentRow(110)
            ucb6 = currentRow(111)
            ucb7 = currentRow(112)
            ucb8 = currentRow(113)
            ucb8x = currentRow(114)
            ucb9 = currentRow(115)
            ucb64 = currentRow(116)
            ubva = currentRow(117)
            uitr = currentRow(118)
            ucb24 = currentRow(119)
            ucb56 = currentRow(120)
            ucb26 = currentRow(121)
            ucb27 = currentRow(122)
            ucb28 = currentRow(123)
            ucb45 = currentRow(124)
            ucb71 = currentRow(125)
            ucb54 = currentRow(126)
            ucb55 = currentRow(127)
            ucb25 = currentRow(128)
            ucb40x = currentRow(129)
            ucb72 = currentRow(130)
            ucb16 = currentRow(131)
            ucb23 = currentRow(132)
            ucb74 = currentRow(133)
            ucb75 = currentRow(134)
            ucb76 = currentRow(135)
            uxp3 = currentRow(136)
            uxp4 = currentRow(137)

            ' Only these 11 boxes are filled; the other fields stay in shared variables, and
            ' `ucbw`, `ucbx`, `ucby`, `ucb61` and `ucb1` are read again by `czz` for the report
            ' header.
            cb48.Text = ucb48
            cb70.Text = ucb70
            cb69.Text = ucb69
            cb1.Text = ucb1
            cb10.Text = ucb10
            cb8.Text = ucb8
            cb8.Text = ucb8
            cb8x.Text = ucb8x
            cb13.Text = ucb13
            bva.Text = ubva
            cb6.Text = ucb6
            cb5.Text = ucb5

        End While
        Finally
        ' Runs on success and on a parse or index error, so the file handle is always released.
        MyReader1.Close()
        MyReader1.Dispose()
        End Try

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' `Val` reads leading digits and gives 0 for empty or non-numeric text, so a blank box
        ' fails these checks. The first failing box gets focus and the method stops; the
        ' working-capital, margin, liability and `cb5` boxes are not checked.
        If (Val(cb10.Text) <= 0.0) Then
            MsgBox("# of Shares outstanding cannot be < = 0.0", MsgBoxStyle.OkOnly, "Data Error")
            cb10.Focus()
            Exit Sub
        End If

        If (Val(cb1.Text) <= 0.0) Then
            MsgBox("Value of Close Market Price cannot be < = 0.0", MsgBoxStyle.OkOnly, "Data Error")
            cb1.Focus()
            Exit Sub
        End If

        If (Val(cb13.Text) <= 0.0) Then
            MsgBox("Value of Sales cannot be < = 0.0", MsgBoxStyle.OkOnly, "Data Error")
            cb13.Focus()
            Exit Sub
        End If

        If (Val(bva.Text) <= 0.0) Then
            MsgBox("Value of Book Value cannot be < = 0.0", MsgBoxStyle.OkOnly, "Data Error")
            bva.Focus()
            Exit Sub
        End If

        If (Val(cb6.Text) <= 0.0) Then
            MsgBox("Value of EPS cannot be < = 0.0", MsgBoxStyle.OkOnly, "Data Error")
            cb6.Focus()
            Exit Sub
        End If

        If (Val(cb70.Text) <= 0.0) Then
            MsgBox("Value of Total Assets cannot be < = 0.0", MsgBoxStyle.OkOnly, "Data Error")
            cb70.Focus()
            Exit Sub
        End If

        '----------------------------------------------------------------------------

        czz()

        Report_Form.ShowDialog()
    End Sub

    Sub czz()

        Dim rt, zz79, zz57r, zz56r, zz38r, zz29r, zz54r, zz55r, zz16r, zz18r As String

        zz79 = ""
        zz57r = ""
        zz56r = ""
        zz38r = ""
        zz54r = ""
        zz55r = ""
        zz16r = ""
        zz18r = ""
        zz29r = ""
        rt = ""
        ' Sets the shared `lf` to CR+LF; each report line below ends with two of these, which
        ' leaves a blank line between entries.
        lf = Chr(13) + Chr(10)

        Dim ccb1, cb48n, cb70n, cb69n, cb1n, cb10n, cb8n, cb8xn, cb13n, bvan, cb6n, cb5n As String

        ' Takes the current box contents, including any edits made after Load, not the values read
        ' from the file.
        ccb1 = ccb.Text
        cb48n = cb48.Text
        cb70n = cb70.Text
        cb69n = cb69.Text
        cb1n = cb1.Text
        cb10n = cb10.Text
        cb8n = cb8.Text
        cb8xn = cb8x.Text
        cb13n = cb13.Text
        bvan = bva.Text
        cb5n = cb5.Text
        cb6n = cb6.Text

        Dim mx1n, mx2n, mx3n, mx4n, mx5n, mx6n, mx7n, mx8n, mx9n, mx10n, mx11n, mx12n As String

        ' The `mx` controls supply the label text for each input line, so the report captions
        ' follow whatever those controls display.
        mx1n = mx1.Text
        mx2n = mx2.Text
        mx3n = mx3.Text
        mx4n = mx4.Text
        mx5n = mx5.Text
        mx6n = mx6.Text
        mx7n = mx7.Text
        mx8n = mx8.Text
        mx9n = mx9.Text
        mx10n = mx10.Text
        mx11n = mx11.Text
        mx12n = mx12.Text



        Dim asn As String
        asn = "------------------------------------------------------------------" + lf + lf

        Dim aslx, asfn, asdt, asco, asst, asstx, assr As String
        aslx = "        ALTMAN Z - SCORE - PREDICTING BANKRUPCY" + lf + lf
        asfn = "File Name : " + file_name + lf + lf
        asdt = "Date : " + Format(Date.Today, "dd MMMM yyyy") + lf + lf
        asco = "Company:      " + ucbw + lf + lf
        asst = "Stick No.:      " + ucbx + lf + lf
        asstx = "Stock Exchange:      " + ucby + lf + lf
        assr = "Reference:      " + ucb61 + lf + lf

        Dim asb As String
        asb = "CMP:      " + ucb1 + lf + lf

        ' Assigns rather than appends, so each Button2 click starts a fresh report instead of
        ' adding to the previous one.
        zzz = aslx + asfn + asdt + asco + asst + asstx + assr + asb + asn

        Dim zza As String
        ' Each entry is written as "label:      value" from an `mx` caption and its matching input
        ' box, with `mx1` paired with the firm type.
        zza = mx1n + ":      " + ccb1 + lf + lf
        Dim zzb As String
        zzb = mx2n + ":      " + cb48n + lf + lf
        Dim zzc As String
        zzc = mx3n + ":      " + cb70n + lf + lf
        Dim zzd As String
        zzd = mx4n + ":      " + cb69n + lf + lf
        Dim zze As String
        zze = mx5n + ":      " + cb1n + lf + lf
        Dim zzf As String
        zzf = mx6n + ":      " + cb10n + lf + lf
        Dim zzg As String
        zzg = mx7n + ":      " + cb8n + lf + lf
        Dim zzh As String
        zzh = mx8n + ":      " + cb8xn + lf + lf
        Dim zzi As String
        zzi = mx9n + ":      " + cb13n + lf + lf
        Dim zzj As String
        zzj = mx10n + ":      " + bvan + lf + lf
        Dim zzk As String
        zzk = mx11n + ":      " + cb6n + lf + lf
        Dim zzl As String
        zzl = mx12n + ":      " + cb5n + lf + lf


        zzz = zzz + zza + zzb + zzc + zzd + zze + zzf + zzg + zzh + zzi + zzj + zzk + zzl

        zzz = zzz + asn

        '------------------------------------------------------------------------------------------------------------


        Dim rkd, rkf, rkg, rkh, rki, rkj As Double

        'working capital / total assets
        rkd = Val(cb48n) / Val(cb70n)

        'net retained earnings to total assets
        rkf = Val(cb6n) * Val(cb10n) * Val(cb5n) / 100
        ' Example: EPS 5 × 100 shares × `cb5` 40 / 100 = 200, and 200 / 1000 total assets gives
        ' 0.2.
        rkf = rkf / Val(cb70n)

        'ebit (margin x sales / 100) to total assets
        rkg = Val(cb69n) * Val(cb13n) / 100 / Val(cb70n)

        'mcap to total liability (fixed liability)
        rkh = Val(cb1n) * Val(cb10n)
        ' Example: price 20 × 100 shares = 2000, and (300 + 200) liabilities gives 4. Doubles do
        ' not throw on division by zero: zero liabilities give Infinity.
        rkh = rkh / (Val(cb8n) + Val(cb8xn))

        'market value of equity to book value of total liabilities
        rki = Val(bvan) * Val(cb10n)
        ' Example: book value 10 × 100 shares = 1000, and 1000 / 500 = 2. Only the
        ' non-manufacturing and small-private formulas use `rki`; only the large-firm formula uses
        ' `rkh`.
        rki = rki / (Val(cb8n) + Val(cb8xn))

        'sales / capital employed (total assets)
        rkj = Val(cb13n) / Val(cb70n)

        ' `zls` and `zla` start empty, so if no firm-type branch matches, only the header and
        ' input list end up in `zzz`.
        Dim zlt As Double
        Dim zls, zla As String
        zlt = 0
        zls = ""
        zla = ""

        ' `ccb1` must equal one of the three literal strings exactly, or no score section is
        ' appended.
        If (ccb1 = "Large Manufacturing Firm") Then
            ' With the sample ratios (rkd = rkf = rkg = 0.2, rkh = 4, rkj = 2): 0.24 + 0.28 + 0.66
            ' + 2.4 + 1.998 = 5.578, which rounds to 5.58 and falls in the safe zone.
            zlt = (1.2 * rkd) + (1.4 * rkf) + (3.3 * rkg) + (0.6 * rkh) + (0.999 * rkj)
            ' The bands below compare the rounded value, so a raw 1.8096 becomes 1.81 and lands in
            ' the grey band rather than the danger band.
            zlt = Math.Round(zlt, 2)

            ' The three tests split the number line with no gaps or overlaps, so exactly one
            ' message pair is set for any finite score.
            If (zlt < 1.81) Then
                zls = "Z Value is Less then 1.81  :      " + CStr(zlt) + lf + lf
                zla = "Danger Zone - Expect Bankrupcy Within 2 Years." + lf
            End If

            If (zlt >= 1.81) And (zlt < 2.99) Then
                zls = "Z Value is Between 1.81 and 2.99  :      " + CStr(zlt) + lf + lf
                zla = "Grey Zone - Company May or May not be Safe." + lf
            End If

            If (zlt >= 2.99) Then
                zls = "Z Value is Greater then 2.99  :      " + CStr(zlt) + lf + lf
                zla = "Safe Zone - Company is OK." + lf
            End If

            zzz = zzz + zls + zla

        End If

        '-----------------------------------------------------

        If (ccb1 = "Non- Manufacturing Firm") Then
            ' This model has no sales-turnover term, and it uses book-based `rki` in place of
            ' `rkh`. With the sample ratios: 1.312 + 0.652 + 1.344 + 2.1 = 5.408, which rounds to
            ' 5.41 and is safe.
            zlt = (6.56 * rkd) + (3.26 * rkf) + (6.72 * rkg) + (1.05 * rki)
            zlt = Math.Round(zlt, 2)

            If (zlt < 1.22) Then
                zls = "Z Value is Less then 1.22 :      " + CStr(zlt) + lf + lf
                zla = "Danger Zone - Expect Bankrupcy Within 2 Years." + lf
            End If

            If (zlt >= 1.22) And (zlt < 2.9) Then
                zls = "Z Value is Between 1.22 and 2.90 :      " + CStr(zlt) + lf + lf
                zla = "Grey Zone - Company May or May not be Safe." + lf
            End If

            If (zlt >= 2.9) Then
                zls = "Z Value is Greater then 2.90 :      " + CStr(zlt) + lf + lf
                zla = "Safe Zone - Company is OK." + lf
            End If

            zzz = zzz + zls + zla

        End If

        '---------------------------------------------------------------

        If (ccb1 = "Small Private Firm") Then
            ' With the sample ratios: 0.1434 + 0.168 + 0.62 + 0.84 + 1.996 = 3.7674, which rounds
            ' to 3.77 and is above the 2.90 bound.
            zlt = (0.717 * rkd) + (0.84 * rkf) + (3.1 * rkg) + (0.42 * rki) + (0.998 * rkj)
            zlt = Math.Round(zlt, 2)

            ' The lower bound here is 1.23, not the 1.22 used for non-manufacturing firms; both
            ' use 2.90 as the upper bound.
            If (zlt < 1.23) Then
                zls = "Z Value is Less then 1.23  :      " + CStr(zlt) + lf + lf
                zla = "Danger Zone - Expect Bankrupcy Within 2 Years." + lf
            End If

            If (zlt >= 1.23) And (zlt < 2.9) Then
                zls = "Z Value is Between 1.23 and 2.90  :      " + CStr(zlt) + lf + lf
                zla = "Grey Zone - Company May or May not be Safe." + lf
            End If

            If (zlt >= 2.9) Then
                zls = "Z Value is Greater then 2.90  :      " + CStr(zlt) + lf + lf
                zla = "Safe Zone - Company is OK." + lf
            End If

            zzz = zzz + zls + zla

        End If

        '------------------------------------------------------

    End Sub

End Class
