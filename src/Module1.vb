''' <summary>
''' Holds the program's shared state as module fields, moves text from form controls into them and
''' writes it to a flat file. para and para_edit each copy the same fifteen text values into shared
''' strings, from two different forms. save_work reads those fifteen and many more from five forms,
''' then writes them all as one comma-separated line to a file named after file_name. quote_field
''' guards each value on that line, and cag computes a compound annual growth rate into the shared
''' cagr field. Every field is shared, so whichever routine wrote a field last decides what the next
''' reader sees.
''' </summary>
Module Module1
    ''' <summary>
    ''' Fields in a Module are single shared instances reachable from every form, and they keep
    ''' their values between calls; file_name is the path save_work builds its output name from.
    ''' </summary>
    Public file_name, fxx, fxy, Source, Destination, appp, apppathx As String
    Public i, nbr, fx, yyy, valr As Integer
    Public zzz As String
    Public XZ As Integer
    Public parser, parser1 As FileIO.TextFieldParser
    ''' <summary>
    ''' A one-element array holding only a comma, the shape TextFieldParser's Delimiters property
    ''' takes.
    ''' </summary>
    Public delimiters As String() = New String() {","}
    Public Data As String()
    Public lf As String
    ''' <summary>
    ''' Only cag writes this, so a caller runs cag first and reads the result here; as a Single it
    ''' keeps roughly seven significant digits of the rounded percentage.
    ''' </summary>
    Public cagr As Single
    Public sw As System.IO.StreamWriter
    Public sw1 As System.IO.StreamWriter


    Public eps_y_p1, eps_y_p2, eps_y_main, p1sales, p2sales, sales_main, _
              mktcap_p1, mktcap_p2, mktcap_main, ev_p1, ev_p2, ev_main, ev_sec, _
              evbyce_main, networth, depre, wc_days, Sales_Last, opm_sec As Double
    Public sr As System.IO.StreamReader
    Public lb1, lb2, lb4, lb6, lb8, lb10, lb12, lb14, lb16, lb18, lb19 As String
    Public lb3, lb5, lb6x, lb7, lb9, lb11, lb13, lb15, lb17, lb18x As String
    Public lb20, lb21, lb26, lb27, ded1, ded2 As String
    Public a1, a2, a3, a4, a5, a6, a7, a8, a9, a10 As String
    Public a11, a12, a13, a14, a15, a16, a17, a18, a19, a20 As String
    Public a21, a22, a23, a24, a25, a26, a27, a28, a29, a30 As String
    Public a31, a32, proj, projd As String
    Public um1, um2, um3, um4, um5, um6, um7, um8, um9, um10 As String
    Public um11, um12, um13, um14, um15, um16, um17, um18, um19, um20 As String
    Public um21, um22, um23, um24, um25, um26, um27, um5x, um6x, um7x, um8x, unx As String
    Public un1, un2, un3, un4, un5, un6, un7, un8, un9, un10 As String
    Public un11, un12, un13, un14, un15, un16, un17, un18, un19, un20 As String
    Public un21, un22 As String
    Public usp1, usp2 As String
    Public us1, us2, us3, us4, us5, us6, us7, us8, us9, us10 As String
    Public us11, us12, us13, us14, us15, us16, us17, us18, us19, us20 As String
    Public us21, us22, us23, us24, us25, us26, us27, us28 As String
    Public ub1, ub2, ub3, ub4, ub5, ub6, ub7, ub8, ub9, ub10 As String
    Public ub11, ub12, ub13, ub14, ub15, ub16, ub17, ub18, ub19, ub20 As String
    Public ub21, ub22, ub23, ub24, ub25, ub26, ub27, ub28, ub29 As String
    Public uc1, uc2, uc3, uc4, uc5, uc6, uc7, uc8, uc9, uc10 As String
    Public uc11, uc12, uc13, uc14, uc15, uc16, uc17, uc18, uc19, uc20 As String
    Public uc21, uc22, uc23, uc24, uc25, uc26, uc27, uc28, uc29 As String
    Public ucbw, ucbx, ucby, ucb61, ucbz, ucb2, ucb3, ucb11, ucb1, ucb29, ucb65, ucb66 As String
    ''' <summary>
    ''' Filled by para, para_edit and save_work, so their contents depend on which of the three ran
    ''' last.
    ''' </summary>
    Public ubs, upl, ucf, ura, uqr As String
    Public up1bs, up1pl, up1cf, up1ra, up1qr As String
    Public up2bs, up2pl, up2cf, up2ra, up2qr As String
    Public ucb36x, ucb68, ucb1x, ucb1y, uhp1, ulp1, uhp2, ulp2, uhp3, ulp3, uhp4, ulp4 As String
    Public ucb52 As String
    Public ut1, ut2, ut3, ut4, ut5, ut6, ut7, ut8, ut9 As String
    Public ucb60, uxp1, uxp2, ucb10, ucb12, ucb13, ucb14, ucb15, ucb17, ucb18, ucb19 As String
    Public ucb20, ucb20x, ucb20y, ucb21, ucb21x, ucb22, ucb6x, ucb6y, ucb36, ucb37, ucb38, ucb39 As String
    Public ucb30, ucb31, ucb32, ucb15x, ucb13x, ucb15y, ucb33, ucb33x, ucb34, ucb35, ucb40, ucb41 As String
    Public ucb42, ucb43, ucb43x, ucb58, ucb44 As String
    Public ucb46, ucb47, ucb57, ucb48, ucb50, ucb49, ucb51, ucb67, ucb30x, ucb15z As String
    Public ucb20z, ucb69, ucb70, ucb8y, ucb53, ucb21y, ucb59, ucb73, ucb62, ucb63 As String
    Public ucb4, ucb5, ucb6, ucb7, ucb8, ucb8x, ucb9, ucb64, ucb16, ucb23, ucb24, ucb56 As String
    Public ucb26, ucb27, ucb28, ucb45, ucb71, ucb54, ucb55, ucb25, ucb40x, ucb72, uxp3, uxp4 As String
    Public ubva, uitr As String
    Public ucb74, ucb75, ucb76 As String

    Public done As Boolean
    Public clicked As Boolean
    Public source_file_name, current_selection As String
    Public line1 As Boolean
    ''' <summary>
    ''' VB declares the upper bound here, so this array has two elements, indices 0 and 1.
    ''' </summary>
    Public last_line(1) As String

    ''' <summary>
    ''' Copies the fifteen text values from project into the shared fields; save_work re-reads the
    ''' same controls, so a save does not depend on this having run first.
    ''' </summary>
    Public Sub para()
        ubs = project.bs.Text
        upl = project.pl.Text
        ucf = project.cf.Text
        ura = project.ra.Text
        uqr = project.qr.Text

        up1bs = project.p1bs.Text
        up1pl = project.p1pl.Text
        up1cf = project.p1cf.Text
        up1ra = project.p1ra.Text
        up1qr = project.p1qr.Text

        up2bs = project.p2bs.Text
        up2pl = project.p2pl.Text
        up2cf = project.p2cf.Text
        up2ra = project.p2ra.Text
        up2qr = project.p2qr.Text
    End Sub

    ''' <summary>
    ''' Captures every control's text from project, project_x, project_y, project_z and project_zz
    ''' into the u-prefixed fields, then overwrites a sibling file of file_name with one line
    ''' holding all of them.
    ''' </summary>
    Public Sub save_work()

        ' The order of these reads has no effect; only the order in the Write call below decides
        ' each value's position in the file.
        ucbw = project.cbw.Text
        ucbx = project.cbx.Text
        ucby = project.cby.Text
        ucb61 = project.cb61.Text
        ucbz = project.cbz.Text
        ucb2 = project.cb2.Text
        ucb3 = project.cb3.Text
        ucb11 = project.cb11.Text
        ucb1 = project.cb1.Text
        ucb29 = project.cb29.Text
        ucb65 = project.cb65.Text
        ucb66 = project.cb66.Text
        ' These fifteen repeat para's reads, so the saved values always come from project even if
        ' para_edit ran last.
        ubs = project.bs.Text
        upl = project.pl.Text
        ucf = project.cf.Text
        ura = project.ra.Text
        uqr = project.qr.Text

        up1bs = project.p1bs.Text
        up1pl = project.p1pl.Text
        up1cf = project.p1cf.Text
        up1ra = project.p1ra.Text
        up1qr = project.p1qr.Text

        up2bs = project.p2bs.Text
        up2pl = project.p2pl.Text
        up2cf = project.p2cf.Text
        up2ra = project.p2ra.Text
        up2qr = project.p2qr.Text
        ' From here on each group reads from one form, and each field is the control's name with a
        ' u prefix.
        ucb36x = project_x.cb36x.Text
        ucb68 = project_x.cb68.Text
        ucb1x = project_x.cb1x.Text
        ucb1y = project_x.cb1y.Text
        uhp1 = project_x.hp1.Text
        ulp1 = project_x.lp1.Text
        uhp2 = project_x.hp2.Text
        ulp2 = project_x.lp2.Text
        uhp3 = project_x.hp3.Text
        ulp3 = project_x.lp3.Text
        uhp4 = project_x.hp4.Text
        ulp4 = project_x.lp4.Text
        ut1 = project_x.t1.Text
        ut2 = project_x.t2.Text
        ut3 = project_x.t3.Text
        ut4 = project_x.t4.Text
        ut5 = project_x.t5.Text
        ut6 = project_x.t6.Text
        ut7 = project_x.t7.Text
        ut8 = project_x.t8.Text
        ut9 = project_x.t9.Text
        ucb60 = project_x.cb60.Text
        ucb52 = project_x.cb52.Text
        uxp1 = project_x.xp1.Text
        uxp2 = project_x.xp2.Text

        ucb10 = project_y.cb10.Text
        ucb12 = project_y.cb12.Text
        ucb13 = project_y.cb13.Text
        ucb14 = project_y.cb14.Text
        ucb15 = project_y.cb15.Text
        ucb17 = project_y.cb17.Text
        ucb18 = project_y.cb18.Text
        ucb19 = project_y.cb19.Text
        ucb20 = project_y.cb20.Text
        ucb20x = project_y.cb20x.Text
        ucb20y = project_y.cb20y.Text
        ucb21 = project_y.cb21.Text
        ucb21x = project_y.cb21x.Text
        ucb22 = project_y.cb22.Text
        ucb6x = project_y.cb6x.Text
        ucb6y = project_y.cb6y.Text
        ucb36 = project_y.cb36.Text
        ucb37 = project_y.cb37.Text
        ucb38 = project_y.cb38.Text
        ucb39 = project_y.cb39.Text
        ucb30 = project_y.cb30.Text
        ucb31 = project_y.cb31.Text
        ucb32 = project_y.cb32.Text
        ucb15x = project_y.cb15x.Text
        ucb13x = project_y.cb13x.Text
        ucb15y = project_y.cb15y.Text
        ucb33 = project_y.cb33.Text
        ucb33x = project_y.cb33x.Text

        ucb34 = project_z.cb34.Text
        ucb35 = project_z.cb35.Text
        ucb40 = project_z.cb40.Text
        ucb41 = project_z.cb41.Text
        ucb42 = project_z.cb42.Text
        ucb43 = project_z.cb43.Text
        ucb43x = project_z.cb43x.Text
        ucb58 = project_z.cb58.Text
        ucb44 = project_z.cb44.Text
        ucb46 = project_z.cb46.Text
        ucb47 = project_z.cb47.Text
        ucb57 = project_z.cb57.Text
        ucb48 = project_z.cb48.Text
        ucb50 = project_z.cb50.Text
        ucb49 = project_z.cb49.Text
        ucb51 = project_z.cb51.Text
        ucb67 = project_z.cb67.Text
        ucb30x = project_z.cb30x.Text
        ucb15z = project_z.cb15z.Text
        ucb20z = project_z.cb20z.Text
        ucb69 = project_z.cb69.Text
        ucb70 = project_z.cb70.Text
        ucb8y = project_z.cb8y.Text
        ucb53 = project_z.cb53.Text
        ucb21y = project_z.cb21y.Text
        ucb59 = project_z.cb59.Text
        ucb73 = project_z.cb73.Text
        ucb62 = project_z.cb62.Text
        ucb63 = project_z.cb63.Text

        ucb4 = project_zz.cb4.Text
        ucb5 = project_zz.cb5.Text
        ucb6 = project_zz.cb6.Text
        ucb7 = project_zz.cb7.Text
        ucb8 = project_zz.cb8.Text
        ucb8x = project_zz.cb8x.Text
        ucb9 = project_zz.cb9.Text
        ucb64 = project_zz.cb64.Text
        ubva = project_zz.bva.Text
        uitr = project_zz.itr.Text
        ucb24 = project_zz.cb24.Text
        ucb56 = project_zz.cb56.Text
        ucb26 = project_zz.cb26.Text
        ucb27 = project_zz.cb27.Text
        ucb28 = project_zz.cb28.Text
        ucb45 = project_zz.cb45.Text
        ucb71 = project_zz.cb71.Text
        ucb54 = project_zz.cb54.Text
        ucb55 = project_zz.cb55.Text
        ucb25 = project_zz.cb25.Text
        ucb40x = project_zz.cb40x.Text
        ucb72 = project_zz.cb72.Text
        ucb16 = project_zz.cb16.Text
        ucb23 = project_zz.cb23.Text
        ucb74 = project_zz.cb74.Text
        ucb75 = project_zz.cb75.Text
        ucb76 = project_zz.cb76.Text
        uxp3 = project_zz.xp3.Text
        uxp4 = project_zz.xp4.Text

        ' Drops the last three characters of file_name and appends "equ", so "deal.prj" becomes
        ' "deal." plus "equ", giving "deal.equ"; file_name needs at least three characters,
        ' because Left rejects the negative length a shorter name would give.
        Dim a As Integer = Len(file_name)
        a -= 3
        Dim b As String = Left(file_name, a)

        ' CreateText replaces any file already at this path, so each save overwrites the previous
        ' one.
        sw = System.IO.File.CreateText(b & "equ")
        ' The position of each value is the file format. Anything splitting this line on commas
        ' counts on this exact order, so new fields belong at the end. A value holding a comma or a
        ' double quote is enclosed in quotes, with any quote inside it doubled, so it stays in its field.
        sw.Write(quote_field(ucbw) & "," & quote_field(ucbx) & "," & quote_field(ucby) & "," & quote_field(ucb61) & "," & quote_field(ucbz) & "," & quote_field(ucb2) & "," & quote_field(ucb3) & "," & quote_field(ucb11) & "," & quote_field(ucb1) & "," & _
                 quote_field(ucb29) & "," & quote_field(ucb65) & "," & quote_field(ucb66) & "," & _
                 quote_field(ubs) & "," & quote_field(upl) & "," & quote_field(ucf) & "," & quote_field(ura) & "," & quote_field(uqr) & "," & _
            quote_field(up1bs) & "," & quote_field(up1pl) & "," & quote_field(up1cf) & "," & quote_field(up1ra) & "," & quote_field(up1qr) & "," & _
    quote_field(up2bs) & "," & quote_field(up2pl) & "," & quote_field(up2cf) & "," & quote_field(up2ra) & "," & quote_field(up2qr) & "," & _
    quote_field(ucb36x) & "," & quote_field(ucb68) & "," & quote_field(ucb1x) & "," & quote_field(ucb1y) & "," & quote_field(uhp1) & "," & quote_field(ulp1) & "," & _
 quote_field(uhp2) & "," & quote_field(ulp2) & "," & quote_field(uhp3) & "," & quote_field(ulp3) & "," & quote_field(uhp4) & "," & quote_field(ulp4) & "," & quote_field(ut1) & "," & _
    quote_field(ut2) & "," & quote_field(ut3) & "," & quote_field(ut4) & "," & quote_field(ut5) & "," & quote_field(ut6) & "," & quote_field(ut7) & "," & quote_field(ut8) & "," & _
    quote_field(ut9) & "," & quote_field(ucb60) & "," & quote_field(ucb52) & "," & quote_field(uxp1) & "," & quote_field(uxp2) & "," & _
    quote_field(ucb10) & "," & quote_field(ucb12) & "," & quote_field(ucb13) & "," & quote_field(ucb14) & "," & quote_field(ucb15) & "," & quote_field(ucb17) & "," & _
    quote_field(ucb18) & "," & quote_field(ucb19) & "," & quote_field(ucb20) & "," & quote_field(ucb20x) & "," & quote_field(ucb20y) & "," & quote_field(ucb21) & "," & _
    quote_field(ucb21x) & "," & quote_field(ucb22) & "," & quote_field(ucb6x) & "," & quote_field(ucb6y) & "," & quote_field(ucb36) & "," & quote_field(ucb37) & "," & _
    quote_field(ucb38) & "," & quote_field(ucb39) & "," & quote_field(ucb30) & "," & quote_field(ucb31) & "," & quote_field(ucb32) & "," & quote_field(ucb15x) & "," & _
    quote_field(ucb13x) & "," & quote_field(ucb15y) & "," & quote_field(ucb33) & "," & quote_field(ucb33x) & "," &
  quote_field(ucb34) & "," & quote_field(ucb35) & "," & quote_field(ucb40) & "," & quote_field(ucb41) & "," & quote_field(ucb42) & "," & quote_field(ucb43) & "," & _
  quote_field(ucb43x) & "," & quote_field(ucb58) & "," & quote_field(ucb44) & "," & quote_field(ucb46) & "," & quote_field(ucb47) & "," & quote_field(ucb57) & "," & _
  quote_field(ucb48) & "," & quote_field(ucb50) & "," & quote_field(ucb49) & "," & quote_field(ucb51) & "," & quote_field(ucb67) & "," & quote_field(ucb30x) & "," & _
  quote_field(ucb15z) & "," & quote_field(ucb20z) & "," & quote_field(ucb69) & "," & quote_field(ucb70) & "," & quote_field(ucb8y) & "," & quote_field(ucb53) & "," & _
  quote_field(ucb21y) & "," & quote_field(ucb59) & "," & quote_field(ucb73) & "," & quote_field(ucb62) & "," & quote_field(ucb63) & "," & _
   quote_field(ucb4) & "," & quote_field(ucb5) & "," & quote_field(ucb6) & "," & quote_field(ucb7) & "," & quote_field(ucb8) & "," & quote_field(ucb8x) & "," & quote_field(ucb9) & "," & _
   quote_field(ucb64) & "," & quote_field(ubva) & "," & quote_field(uitr) & "," & quote_field(ucb24) & "," & quote_field(ucb56) & "," & quote_field(ucb26) & "," & _
   quote_field(ucb27) & "," & quote_field(ucb28) & "," & quote_field(ucb45) & "," & quote_field(ucb71) & "," & quote_field(ucb54) & "," & quote_field(ucb55) & "," & _
   quote_field(ucb25) & "," & quote_field(ucb40x) & "," & quote_field(ucb72) & "," & quote_field(ucb16) & "," & quote_field(ucb23) & "," & quote_field(ucb74) & "," & _
    quote_field(ucb75) & "," & quote_field(ucb76) & "," & quote_field(uxp3) & "," & quote_field(uxp4))
        ' Closing flushes the writer's buffer to disk; without it the text could be lost. Write
        ' adds no line ending, so the file holds exactly one unterminated line.
        sw.Close()
        sw.Dispose()
    End Sub

    ''' <summary>
    ''' Encloses a value holding a comma or a double quote in quotes, so it reads back as one field.
    ''' </summary>
    Public Function quote_field(ByVal s As String) As String
        ' Most values pass through unchanged; quoting happens only when a comma or a double quote
        ' is present. A Nothing value finds neither, so it is returned as is and adds nothing to
        ' the joined line.
        If InStr(s, ",") = 0 And InStr(s, """") = 0 Then Return s
        ' Doubles each embedded quote, then wraps the whole value: the text a"b becomes "a""b" and
        ' 1,200 becomes "1,200", the standard CSV quoting that quote-aware readers undo.
        Return """" & Replace(s, """", """""") & """"
    End Function

    ''' <summary>
    ''' Stores the yearly compound growth from start to last over yyr years as a percentage in cagr;
    ''' nothing is returned.
    ''' </summary>
    Public Sub cag(ByVal start As Double, ByVal last As Double, ByVal yyr As Integer)
        ' A zero or negative start would divide by zero or give a negative ratio, so it is treated
        ' as 1 and growth is measured from 1.
        If start <= 0 Then start = 1
        ' A fractional power of a negative number gives NaN, so a negative end value is treated as
        ' 0, which yields 0 ^ (1 / yyr) = 0 and a cagr of -100.
        If last < 0 Then last = 0
        ' The / operator always divides in floating point, so 1 / yyr is fractional even for
        ' Integer years. Example: start 100, last 121, yyr 2 gives 1.21 ^ 0.5 = 1.1.
        cagr = (last / start) ^ (1 / yyr)
        ' Converts the growth factor to a percentage: 1.1 becomes (1.1 - 1) * 100 = 10.
        cagr = (cagr - 1) * 100
        ' Rounds to two decimals, so a factor of 1.0567 is stored as 5.67.
        cagr = Math.Round(cagr, 2)
    End Sub

    ''' <summary>
    ''' Same fifteen fields as para, read from project_edit instead; save_work reads these fields
    ''' from project, so a save after this call writes project's values, not project_edit's.
    ''' </summary>
    Public Sub para_edit()
        ubs = project_edit.bs.Text
        upl = project_edit.pl.Text
        ucf = project_edit.cf.Text
        ura = project_edit.ra.Text
        uqr = project_edit.qr.Text

        up1bs = project_edit.p1bs.Text
        up1pl = project_edit.p1pl.Text
        up1cf = project_edit.p1cf.Text
        up1ra = project_edit.p1ra.Text
        up1qr = project_edit.p1qr.Text

        up2bs = project_edit.p2bs.Text
        up2pl = project_edit.p2pl.Text
        up2cf = project_edit.p2cf.Text
        up2ra = project_edit.p2ra.Text
        up2qr = project_edit.p2qr.Text
    End Sub

End Module
