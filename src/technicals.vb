''' <summary>
''' A form that loads one stock's saved record from a comma-separated file and shows nine technical
''' readings in the text boxes t1 to t9, for the user to review or edit. A second button turns those
''' readings, captioned by the labels n12 to n20, into a plain-text report with a trend score. It
''' then opens Report_Form. State is shared through variables declared outside the class. The load
''' handler fills them from file_name. The report handler reads a few of them and writes the
''' finished text to zzz, so the load must have run before a report is built.
''' </summary>
Public Class technicals

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Refresh()
        ' Closing and then disposing ends this form; nothing it loaded is kept except the shared
        ' variables.
        Me.Close()
        Me.Dispose()
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Builds the report in zzz in this order: header, caption-value pairs, score or indication,
    ''' note. Every click rebuilds zzz from scratch.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim s_s As String

        Dim up1, up2, up3, up4, up5, up6, up7, up8, up9 As String
        Dim uup1, uup2, uup3, uup4, uup5, uup6, uup7, uup8, uup9 As String
        Dim a2, a3, a4, a5, a6, a7 As String
        Dim a9, a10 As String
        Dim s1 As Integer

        ' Val returns 0 for empty or non-numeric text, so both are rejected here along with zero
        ' and negative volumes.
        If Val(t5.Text) <= 0.0 Then
            MsgBox("Value of Current Volume cannot be < = 0.0", , "Data Error")
            t5.Focus()
            Exit Sub
        End If

        If Val(t6.Text) <= 0.0 Then
            MsgBox("Value of Ave. Volume cannot be < = 0.0", , "Data Error")
            t6.Focus()
            Exit Sub
        End If

        ' lf is shared, so it must be set before any text below is joined.
        lf = vbNewLine

        ' The labels' captions become the left side of each report line; the text box values below
        ' become the right side.
        up1 = n12.Text
        up2 = n13.Text
        up3 = n14.Text
        up4 = n15.Text
        up5 = n16.Text
        up6 = n17.Text
        up7 = n18.Text
        up8 = n19.Text
        up9 = n20.Text


        uup1 = t1.Text
        uup2 = t2.Text
        uup3 = t3.Text
        uup4 = t4.Text
        uup5 = t5.Text
        uup6 = t6.Text
        uup7 = t7.Text
        uup8 = t8.Text
        uup9 = t9.Text

        s_s = "------------------------------------------------------------------" + lf + lf

        a2 = "                TECHNICAL INDICATION OF STOCK" + lf + lf
        a3 = "File Name : " + file_name + lf + lf
        a4 = "Date : " + Format(Date.Today, "dd MMMM yyyy") + lf + lf
        a5 = "Company:      " + ucbw + lf + lf
        a6 = "Stick No.:      " + ucbx + lf + lf
        a7 = "Stock Exchange:      " + ucby + lf + lf
        a9 = "Reference:      " + ucb61 + lf + lf
        a10 = "CMP:      " + ucb1 + lf + lf
        ' Assigning rather than appending to zzz discards the previous click's report. Fields 0,
        ' 1, 2, 3 and 8 from the file supply the header.
        zzz = a2 + a3 + a4 + a5 + a6 + a7 + a9 + a10 + s_s

        up1 = up1 + ":      " + uup1 + lf + lf
        up2 = up2 + ":      " + uup2 + lf + lf
        up3 = up3 + ":      " + uup3 + lf + lf
        up4 = up4 + ":      " + uup4 + lf + lf
        up5 = up5 + ":      " + uup5 + lf + lf
        up6 = up6 + ":      " + uup6 + lf + lf
        up7 = up7 + ":      " + uup7 + lf + lf
        up8 = up8 + ":      " + uup8 + lf + lf
        up9 = up9 + ":      " + uup9 + lf + lf
        zzz = zzz + up1 + up2 + up3 + up4 + up5 + up6 + up7 + up8 + up9

        ' ****************  Resistance-Support Entry Points  **********************
        s1 = 0
        a1 = ""

        ' The test is an exact string match, so only a trend box holding exactly Up gets a score.
        ' Four checks of 17 and two of 16 total 100.
        If uup4 = "Up" Then
            If uup1 = "Up" Then
                s1 = s1 + 17
            End If
            If uup2 = "Up" Then
                s1 = s1 + 17
            End If

            If uup3 = "Yes" Then
                s1 = s1 + 17
            End If

            ' This block only runs when uup4 is Up, so these 17 points are always added and any
            ' score here is at least 17.
            If uup4 = "Up" Then
                s1 = s1 + 17
            End If

            ' Both parts must hold. For example, current 300000 against average 150000 passes,
            ' since 300000 > 225000 and > 100000. Current 90000 against average 10000 fails the
            ' 100000 floor.
            If Val(uup5) > 1.5 * Val(uup6) And Val(uup5) > 100000.0 Then
                s1 = s1 + 16
            End If

            ' Points only for a strictly rising sequence t7 < t8 < t9; equal values score nothing.
            If Val(uup9) > Val(uup8) Then
                If Val(uup8) > Val(uup7) Then
                    s1 = s1 + 16
                End If
            End If

            ' For example, Up, Up, No, Up with no volume or price points gives 17+17+17 = 51,
            ' which is Weak. Adding the volume points gives 67, which is Strong.
            If s1 <= 40 Then
                a1 = "Total Points out of 100 = " + s1.ToString + "  Up Trend is Suspect" + lf
            End If

            If s1 > 40 And s1 <= 60 Then
                a1 = "Total Points out of 100 = " + s1.ToString + "  Up Trend is Weak" + lf
            End If

            If s1 > 60 And s1 <= 84 Then
                a1 = "Total Points out of 100 = " + s1.ToString + "  Up Trend is Strong" + lf
            End If

            ' The two smallest awards are 16 and 17, so the highest scores short of full marks are
            ' 84 and 83. Only a full 100 reaches this band.
            If s1 > 84 Then
                a1 = "Total Points out of 100 = " + s1.ToString + "  Up Trend is Very Strong + Momentum" + lf
            End If
        End If

        ' *********************  Down Trend  *********************************
        If uup4 = "Down" Then
            ' The Down and Trading Zone branches replace a1 outright and add no score line.
            a1 = "Indication : Avoid Stock, Check Fundamentals." + lf
        End If

        If uup4 = "Trading Zone" Then
            a1 = "Indication: Script may be in Distribution or in Accumulation - Avoid." + lf

        End If

        ' If the trend text is none of Up, Down or Trading Zone, no branch sets a1, and it stays
        ' empty.
        zzz = zzz + s_s + a1

        Dim g1, gr, g2 As String
        g1 = "Note :" + lf + lf
        gr = "Read this Valuation Report in Conjunction with Fundamentals." + lf + lf
        g2 = "This Software is not for Day or Swing Trading." + lf
        ' The note is appended after a second separator, so it always closes the report whatever
        ' the trend.
        zzz = zzz + lf + s_s + g1 + gr + g2

        ' Opened modally once zzz holds the complete report, so this handler waits until that form
        ' closes.
        Report_Form.ShowDialog()
    End Sub

    Private Sub technicals_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim currentRow As String()
        ' The parser is opened before the Try, so a missing or unreadable file raises here with
        ' nothing yet to close.
        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(file_name)
        Try
        Dim Hold As String() = {","}

        MyReader.Delimiters = Hold

        ' Every row overwrites the same shared variables, so with several rows only the last row's
        ' values remain.
        While Not MyReader.EndOfData

            ' Each row must have at least 138 fields; a shorter row throws on the first missing
            ' index. The Finally block still closes the reader.
            currentRow = MyReader.ReadFields()

            ' Field positions are fixed. Fields 0 to 137 map one-to-one onto the shared variables
            ' in the order written, so reordering the file's columns would misassign every later
            ' value.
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
            ' Fields 39 to 47 hold the nine technical readings. These are the only fields this
            ' form displays, loading them into t1 to t9 in order.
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

            ' *******************************************

            t1.Text = ut1
            t2.Text = ut2
            t3.Text = ut3
            t4.Text = ut4
            t5.Text = ut5
            t6.Text = ut6
            t7.Text = ut7
            t8.Text = ut8
            t9.Text = ut9

        End While

        Finally
        ' Runs whether reading succeeded or threw, so the file is never left open by this handler.
        MyReader.Close()
        MyReader.Dispose()
        End Try

    End Sub
End Class
