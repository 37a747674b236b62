''' <summary>
''' Derives growth and valuation figures for two peer companies from their P &amp; L text files and
''' averages them with the main company's figures, which come from text boxes on other forms. Each
''' file is read row by row through the shared parser, and rows are matched on the label in their
''' first field. The second field is the latest year, the third the previous year and the sixth the
''' base of the five-period growth. Results go into module fields and shared values such as eps_y_p1
''' and eps_y_main, which Module9 later reads. The peer 2 Book Value row writes the three-company
''' averages to project_ZZ, so peer 1 has to be read before it.
''' </summary>
Module Module8

    Private ggg As Double
    ''' <summary>
    ''' Scratch value for a share count converted from lakhs to crores; each Shares in issue row
    ''' overwrites it.
    ''' </summary>
    Private hhh As Double
    ''' <summary>
    ''' Peer share counts in crores, shown in project_ZZ.xp3 and project_ZZ.xp4.
    ''' </summary>
    Private p1_sh As Double
    Private p2_sh As Double

    ''' <summary>
    ''' Five-period compound growth of net sales: for each peer it comes from cag, and for main it
    ''' is read from project_Y.cb15y.
    ''' </summary>
    Private p1_sales_g As Double
    Private p2_sales_g As Double
    Private main_sales_g As Double

    ''' <summary>
    ''' Year-on-year percent change of net sales, rounded to two places; the main value is read from
    ''' project_Y.cb13x.
    ''' </summary>
    Private p1_sales_y As Double
    Private p2_sales_y As Double
    Private main_sales_y As Double

    ''' <summary>
    ''' Price divided by book value per share for each company; pbv_sec is the three-way mean shown
    ''' in project_ZZ.cb25.
    ''' </summary>
    Private pbv1 As Double
    Private pbv2 As Double
    Private pbv_main As Double
    Private pbv_sec As Double

    ''' <summary>
    ''' Five-period compound EPS growth for each company and their mean shown in project_ZZ.cb56;
    ''' eps_y_sec is the mean year-on-year EPS change shown in project_ZZ.cb24.
    ''' </summary>
    Private eps_g_p1 As Double
    Private eps_g_p2 As Double
    Private eps_g_main As Double
    Private eps_g_sec As Double
    Private eps_y_sec As Double

    ''' <summary>
    ''' Reads the P &amp; L files of peer 1 and peer 2, then writes three-company averages to
    ''' project_ZZ. The share counts and the peer 1 figures are reset here, so an empty peer 1 path
    ''' counts as 0. The other module fields keep values from an earlier call until they are
    ''' overwritten.
    ''' </summary>
    Sub PL_sec()
        p1_sh = 0
        p2_sh = 0
        eps_g_p1 = 0 : eps_y_p1 = 0 : mktcap_p1 = 0 : p1sales = 0 : p1_sales_g = 0 : p1_sales_y = 0 : pbv1 = 0

        Dim strs As String
        Dim epsLatest, epsOld, epsCur, epsPrev, price As Double
        Dim salesLatest, salesOld, salesCur, salesPrev, bookPrice As Double
        Dim priceMain, sharesMain, pbv2a, salesGrowthAvg, salesYoyAvg, mainPrice As Double

        'Defining upload variables for PEER 1
        If up1pl <> "" Then

            ' A missing peer 1 file ends the whole call, so peer 2 is never read and no average is
            ' written.
            If Not System.IO.File.Exists(up1pl) Then
                MsgBox("The P & L File does not exist for PEER 1.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            ' The parser is shared with Module9; the Finally below closes it even when a row
            ' throws.
            parser = My.Computer.FileSystem.OpenTextFieldParser(up1pl)
            Try
            parser.Delimiters = delimiters

            Do While Not parser.EndOfData
                ' Each row must have at least six fields, because Data(5) is read for every row
                ' and a shorter row throws.
                Data = parser.ReadFields()
                a1 = Data(0)
                a2 = Data(1)
                a3 = Data(2)
                a4 = Data(3)
                a5 = Data(4)
                a6 = Data(5)

                ' Commas are removed before Val because Val stops at the first character it cannot
                ' read: 1,234.5 would give 1, while 1234.5 gives 1234.5.
                a2 = a2.Replace(",", "")
                a3 = a3.Replace(",", "")
                a4 = a4.Replace(",", "")
                a5 = a5.Replace(",", "")
                a6 = a6.Replace(",", "")

                ' Val gives 0 for a blank or text cell, so an empty year column counts as 0 in
                ' every calculation below.
                a2 = Val(a2)
                a3 = Val(a3)
                a4 = Val(a4)
                a5 = Val(a5)
                a6 = Val(a6)

                'definitions for EPS Growth of 5th preceding year (Rs)

                'EPS for PEER 1, 
                'Also Declaring EPS and sales growth values for PEER1

                'If EPS = 0 or negative, '
                'the Program should terminate
                If a1 = "Earning Per Share (Rs)" Then
                    ' End stops the whole application at once, so every later block runs only for
                    ' a positive latest-year EPS; the earlier years are not checked.
                    If Val(a2) <= 0.0 Then
                        strs = "Stock Valuation of Only Profitable company" & vbNewLine
                        strs = strs & "will be analyzed. ( EPS > 0.0 )." & vbNewLine
                        strs = strs & "EPS = " & a2 & vbNewLine
                        strs = strs & "Program Terminated. " & vbNewLine
                        MsgBox(strs, MsgBoxStyle.OkOnly, "Please Note:")
                        End
                    End If
                End If


                If a1 = "Earning Per Share (Rs)" Then
                    epsLatest = Val(a2)
                    epsOld = Val(a6)
                    ' The growth is read from cagr right after the call, with the sixth field as
                    ' the base and five as the number of periods.
                    cag(epsOld, epsLatest, 5)
                    eps_g_p1 = cagr
                End If


                If a1 = "Earning Per Share (Rs)" Then
                    epsCur = Val(a2)
                    epsPrev = Val(a3)
                    ' A zero or negative previous-year value is taken as 1 so the division is defined.
                    ' Example: 12 against 10 gives (1.2 - 1) * 100 = 20.00 percent.
                    If epsPrev <= 0 Then
                        epsPrev = 1
                    End If
                    epsCur = epsCur / epsPrev
                    epsCur = (epsCur - 1) * 100
                    epsCur = Math.Round(epsCur, 2)
                    eps_y_p1 = epsCur
                End If

                If a1 = "Shares in issue (lakhs)" Then
                    ' Lakhs become crores: multiplying by 100000 gives shares and dividing by
                    ' 10000000 gives crores, so 250 lakhs becomes 2.50.
                    hhh = Val(a2) * 100000 / 10000000
                    hhh = Math.Round(hhh, 2)
                    p1_sh = hhh
                    project_ZZ.xp3.Text = p1_sh.ToString
                    ' Market cap uses the peer 1 price typed into project_X.xp1: 2.5 crore shares
                    ' at a price of 400 give 1000.
                    price = Val(project_X.xp1.Text)
                    mktcap_p1 = p1_sh * price 'in crores
                    mktcap_p1 = Math.Round(mktcap_p1, 2)
                End If

                If a1 = "Net Sales" Then

                    ' p1sales keeps the latest-year net sales so that the peer 2 pass can divide
                    ' mktcap_p1 by it.
                    p1sales = Val(a2)

                End If

                If a1 = "Net Sales" Then
                    salesLatest = Val(a2)
                    salesOld = Val(a6)
                    cag(salesOld, salesLatest, 5)
                    p1_sales_g = cagr

                End If

                If a1 = "Net Sales" Then
                    salesCur = Val(a2)
                    salesPrev = Val(a3)
                    ' As with EPS, a zero or negative previous year is replaced by 1, so the
                    ' result then becomes (latest sales - 1) * 100.
                    If salesPrev <= 0 Then
                        salesPrev = 1
                    End If

                    salesCur = (salesCur / salesPrev - 1) * 100

                    salesCur = Math.Round(salesCur, 2)

                    p1_sales_y = salesCur

                End If

                If a1 = "Book Value (Rs)" Then
                    bookPrice = Val(project_X.xp1.Text)
                    ' Because this is Double division, a zero book value gives Infinity, or NaN
                    ' when the price is also 0, instead of an exception.
                    pbv1 = bookPrice / Val(a2)
                    pbv1 = Math.Round(pbv1, 2)
                    ' Reading stops at this row, so the EPS, share and Net Sales rows must come
                    ' above it, or their figures stay at the 0 set at the start.
                    Exit Do
                End If

            Loop

            Finally
            parser.Close()
            parser.Dispose()
            End Try

        End If

        'Defining upload variables for PEER 2
        If up2pl <> "" Then

            ' A missing peer 2 file also ends the call before any average is written, although the
            ' peer 1 figures just computed stay in their fields.
            If Not System.IO.File.Exists(up2pl) Then
                MsgBox("The P & L File does not exist for PEER 2.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            parser = My.Computer.FileSystem.OpenTextFieldParser(up2pl)
            Try
            parser.Delimiters = delimiters

            Do While Not parser.EndOfData
                Data = parser.ReadFields()
                a1 = Data(0)
                a2 = Data(1)
                a3 = Data(2)
                a4 = Data(3)
                a5 = Data(4)
                a6 = Data(5)

                a2 = a2.Replace(",", "")
                a3 = a3.Replace(",", "")
                a4 = a4.Replace(",", "")
                a5 = a5.Replace(",", "")
                a6 = a6.Replace(",", "")

                a2 = Val(a2)
                a3 = Val(a3)
                a4 = Val(a4)
                a5 = Val(a5)
                a6 = Val(a6)

                'definitions for EPS Growth of 5th preceding year (Rs)

                'EPS for PEER 2, 
                'Also Declaring EPS and sales growth values for PEER2

                'If EPS = 0 or negative, '
                'the Program should terminate
                If a1 = "Earning Per Share (Rs)" Then
                    If Val(a2) <= 0.0 Then
                        strs = "Stock Valuation of Only Profitable company" & vbNewLine
                        strs = strs & "will be analyzed. ( EPS > 0.0 )." & vbNewLine
                        strs = strs & "EPS = " & a2 & vbNewLine
                        strs = strs & "Program Terminated. " & vbNewLine
                        MsgBox(strs, MsgBoxStyle.OkOnly, "Please Note:")
                        End
                    End If
                End If


                If a1 = "Earning Per Share (Rs)" Then
                    epsLatest = Val(a2)
                    epsOld = Val(a6)
                    cag(epsOld, epsLatest, 5)
                    eps_g_p2 = cagr
                End If

                If a1 = "Earning Per Share (Rs)" Then
                    epsCur = Val(a2)
                    epsPrev = Val(a3)
                    If epsPrev <= 0 Then
                        epsPrev = 1
                    End If
                    epsCur = epsCur / epsPrev
                    epsCur = (epsCur - 1) * 100
                    epsCur = Math.Round(epsCur, 2)
                    eps_y_p2 = epsCur
                End If

                If a1 = "Shares in issue (lakhs)" Then
                    hhh = Val(a2) * 100000 / 10000000
                    hhh = Math.Round(hhh, 2)
                    p2_sh = hhh
                    project_ZZ.xp4.Text = p2_sh.ToString
                    price = Val(project_X.xp2.Text)
                    mktcap_p2 = p2_sh * price
                    mktcap_p2 = Math.Round(mktcap_p2, 2)
                End If

                If a1 = "Net Sales" Then

                    p2sales = Val(a2)

                End If

                If a1 = "Net Sales" Then
                    salesLatest = Val(a2)
                    salesOld = Val(a6)
                    cag(salesOld, salesLatest, 5)
                    p2_sales_g = cagr

                End If

                If a1 = "Net Sales" Then
                    salesCur = Val(a2)
                    salesPrev = Val(a3)
                    If salesPrev <= 0 Then
                        salesPrev = 1
                    End If

                    salesCur = (salesCur / salesPrev - 1) * 100

                    salesCur = Math.Round(salesCur, 2)

                    p2_sales_y = salesCur

                End If


                ' All cross-company averages are built here. They are written only when a peer 2
                ' file is given, and a peer 1 with no file counts as 0.
                If a1 = "Book Value (Rs)" Then
                    ' The main company's market cap is its share count from project_Y.cb10 times
                    ' its price from project.cb1.
                    priceMain = Val(project.cb1.Text)
                    sharesMain = Val(project_Y.cb10.Text)
                    mktcap_main = sharesMain * priceMain
                    mktcap_main = Math.Round(mktcap_main, 2)
                    sales_main = Val(project_Y.cb13.Text)
                    ' Each term is market cap over latest net sales. Example: 1000/500 + 300/100 +
                    ' 400/100 = 9, and 9 / 3 gives 3.00 in project_ZZ.cb27. Zero sales for main or
                    ' peer 2 give Infinity in this Double division.
                    pbv2a = mktcap_main / sales_main + If(mktcap_p1 = 0, 0, mktcap_p1 / p1sales) + mktcap_p2 / p2sales
                    pbv2a = pbv2a / 3
                    pbv2a = Math.Round(pbv2a, 2)
                    project_ZZ.cb27.Text = pbv2a.ToString

                    main_sales_g = Val(project_Y.cb15y.Text)
                    main_sales_y = Val(project_Y.cb13x.Text)

                    ' Example: growth of 12, 9 and 15 gives 36 / 3 = 12.00 in project_ZZ.cb55.
                    salesGrowthAvg = main_sales_g + p1_sales_g + p2_sales_g
                    salesGrowthAvg = salesGrowthAvg / 3
                    salesGrowthAvg = Math.Round(salesGrowthAvg, 2)
                    project_ZZ.cb55.Text = salesGrowthAvg.ToString

                    salesYoyAvg = main_sales_y + p1_sales_y + p2_sales_y
                    salesYoyAvg = salesYoyAvg / 3
                    salesYoyAvg = Math.Round(salesYoyAvg, 2)
                    project_ZZ.cb54.Text = salesYoyAvg.ToString

                    ' pbv2 is computed here, on the same row, so that it exists before pbv_sec
                    ' adds it in.
                    bookPrice = Val(project_X.xp2.Text)
                    pbv2 = bookPrice / Val(a2)
                    pbv2 = Math.Round(pbv2, 2)

                    mainPrice = Val(project.cb1.Text)
                    ' The main book value comes from project_ZZ.bva, so that box must be filled
                    ' before this runs; pbv_main is not rounded before the mean.
                    pbv_main = mainPrice / Val(project_ZZ.bva.Text)

                    pbv_sec = pbv_main + pbv1 + pbv2
                    pbv_sec = pbv_sec / 3
                    pbv_sec = Math.Round(pbv_sec, 2)
                    project_ZZ.cb25.Text = pbv_sec.ToString

                    eps_g_main = Val(project_Y.cb12.Text)
                    eps_g_sec = eps_g_main + eps_g_p1 + eps_g_p2
                    eps_g_sec = eps_g_sec / 3
                    eps_g_sec = Math.Round(eps_g_sec, 2)
                    project_ZZ.cb56.Text = eps_g_sec.ToString

                    ' eps_y_main is the shared value that Module9 divides the main P/E by to get
                    ' the main PEG.
                    eps_y_main = Val(project_Y.cb6x.Text)
                    eps_y_sec = eps_y_main + eps_y_p1 + eps_y_p2
                    eps_y_sec = eps_y_sec / 3
                    eps_y_sec = Math.Round(eps_y_sec, 2)
                    project_ZZ.cb24.Text = eps_y_sec.ToString

                    ' Ending the read here leaves every later row of the peer 2 file unread.
                    Exit Do
                End If
            Loop

            Finally
            parser.Close()
            parser.Dispose()
            End Try

        End If


    End Sub
End Module
