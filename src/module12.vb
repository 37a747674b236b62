''' <summary>
''' Saves the current edit session to disk by gathering the text of every input control on the five
''' project edit forms into module-level variables, then writing those values as one comma-separated
''' record. The save file's path is built from the shared file_name by replacing its last three
''' characters with "equ". Each value goes through quote_field before it is joined, and the four
''' Write calls run in a fixed order: first the main and X forms, then Y, Z and ZZ. The forms must
''' already hold the values to be saved when save_work_edit is called, because it reads their
''' controls directly.
''' </summary>
Module Module12

    ''' <summary>
    ''' Takes no arguments and returns nothing. Its results are the updated u-prefixed variables and
    ''' the file written through the shared writer sw.
    ''' </summary>
    Public Sub save_work_edit()
        ' Values from project_edit come first: the cb fields, then the bs/pl/cf/ra/qr group,
        ' repeated for the p1 and p2 prefixes. Each variable takes the control's Text as a string,
        ' so a blank box is saved as an empty field rather than skipped.
        ucbw = project_edit.cbw.Text
        ucbx = project_edit.cbx.Text
        ucby = project_edit.cby.Text
        ucb61 = project_edit.cb61.Text
        ucbz = project_edit.cbz.Text
        ucb2 = project_edit.cb2.Text
        ucb3 = project_edit.cb3.Text
        ucb11 = project_edit.cb11.Text
        ucb1 = project_edit.cb1.Text
        ucb29 = project_edit.cb29.Text
        ucb65 = project_edit.cb65.Text
        ucb66 = project_edit.cb66.Text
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

        ' The project_X_edit values follow on from project_edit's and go into the same first Write
        ' call. The field positions in the record continue straight on from the last p2 value.
        ucb36x = project_X_edit.cb36x.Text
        ucb68 = project_X_edit.cb68.Text
        ucb1x = project_X_edit.cb1x.Text
        ucb1y = project_X_edit.cb1y.Text
        uhp1 = project_X_edit.hp1.Text
        ulp1 = project_X_edit.lp1.Text
        uhp2 = project_X_edit.hp2.Text
        ulp2 = project_X_edit.lp2.Text
        uhp3 = project_X_edit.hp3.Text
        ulp3 = project_X_edit.lp3.Text
        uhp4 = project_X_edit.hp4.Text
        ulp4 = project_X_edit.lp4.Text
        ut1 = project_X_edit.t1.Text
        ut2 = project_X_edit.t2.Text
        ut3 = project_X_edit.t3.Text
        ut4 = project_X_edit.t4.Text
        ut5 = project_X_edit.t5.Text
        ut6 = project_X_edit.t6.Text
        ut7 = project_X_edit.t7.Text
        ut8 = project_X_edit.t8.Text
        ut9 = project_X_edit.t9.Text
        ucb60 = project_X_edit.cb60.Text
        ucb52 = project_X_edit.cb52.Text
        uxp1 = project_X_edit.xp1.Text
        uxp2 = project_X_edit.xp2.Text

        ' The project_Y_Edit values are written by the second Write call in the same order they
        ' are read here. Adding or moving a control means changing both places, or every later
        ' field shifts by one position.
        ucb10 = project_Y_Edit.cb10.Text
        ucb12 = project_Y_Edit.cb12.Text
        ucb13 = project_Y_Edit.cb13.Text
        ucb14 = project_Y_Edit.cb14.Text
        ucb15 = project_Y_Edit.cb15.Text
        ucb17 = project_Y_Edit.cb17.Text
        ucb18 = project_Y_Edit.cb18.Text
        ucb19 = project_Y_Edit.cb19.Text
        ucb20 = project_Y_Edit.cb20.Text
        ucb20x = project_Y_Edit.cb20x.Text
        ucb20y = project_Y_Edit.cb20y.Text
        ucb21 = project_Y_Edit.cb21.Text
        ucb21x = project_Y_Edit.cb21x.Text
        ucb22 = project_Y_Edit.cb22.Text
        ucb6x = project_Y_Edit.cb6x.Text
        ucb6y = project_Y_Edit.cb6y.Text
        ucb36 = project_Y_Edit.cb36.Text
        ucb37 = project_Y_Edit.cb37.Text
        ucb38 = project_Y_Edit.cb38.Text
        ucb39 = project_Y_Edit.cb39.Text
        ucb30 = project_Y_Edit.cb30.Text
        ucb31 = project_Y_Edit.cb31.Text
        ucb32 = project_Y_Edit.cb32.Text
        ucb15x = project_Y_Edit.cb15x.Text
        ucb13x = project_Y_Edit.cb13x.Text
        ucb15y = project_Y_Edit.cb15y.Text
        ucb33 = project_Y_Edit.cb33.Text
        ucb33x = project_Y_Edit.cb33x.Text

        ' The project_Z_edit values feed the third Write call. The cb numbers here are not in
        ' ascending order, and the record keeps exactly this sequence.
        ucb34 = project_Z_edit.cb34.Text
        ucb35 = project_Z_edit.cb35.Text
        ucb40 = project_Z_edit.cb40.Text
        ucb41 = project_Z_edit.cb41.Text
        ucb42 = project_Z_edit.cb42.Text
        ucb43 = project_Z_edit.cb43.Text
        ucb43x = project_Z_edit.cb43x.Text
        ucb58 = project_Z_edit.cb58.Text
        ucb44 = project_Z_edit.cb44.Text
        ucb46 = project_Z_edit.cb46.Text
        ucb47 = project_Z_edit.cb47.Text
        ucb57 = project_Z_edit.cb57.Text
        ucb48 = project_Z_edit.cb48.Text
        ucb50 = project_Z_edit.cb50.Text
        ucb49 = project_Z_edit.cb49.Text
        ucb51 = project_Z_edit.cb51.Text
        ucb67 = project_Z_edit.cb67.Text
        ucb30x = project_Z_edit.cb30x.Text
        ucb15z = project_Z_edit.cb15z.Text
        ucb20z = project_Z_edit.cb20z.Text
        ucb69 = project_Z_edit.cb69.Text
        ucb70 = project_Z_edit.cb70.Text
        ucb8y = project_Z_edit.cb8y.Text
        ucb53 = project_Z_edit.cb53.Text
        ucb21y = project_Z_edit.cb21y.Text
        ucb59 = project_Z_edit.cb59.Text
        ucb73 = project_Z_edit.cb73.Text
        ucb62 = project_Z_edit.cb62.Text
        ucb63 = project_Z_edit.cb63.Text

        ' The project_ZZ_edit values feed the last Write call, including bva and itr, which are
        ' mixed in among the cb fields.
        ucb4 = project_ZZ_edit.cb4.Text
        ucb5 = project_ZZ_edit.cb5.Text
        ucb6 = project_ZZ_edit.cb6.Text
        ucb7 = project_ZZ_edit.cb7.Text
        ucb8 = project_ZZ_edit.cb8.Text
        ucb8x = project_ZZ_edit.cb8x.Text
        ucb9 = project_ZZ_edit.cb9.Text
        ucb64 = project_ZZ_edit.cb64.Text
        ubva = project_ZZ_edit.bva.Text
        uitr = project_ZZ_edit.itr.Text
        ucb24 = project_ZZ_edit.cb24.Text
        ucb56 = project_ZZ_edit.cb56.Text
        ucb26 = project_ZZ_edit.cb26.Text
        ucb27 = project_ZZ_edit.cb27.Text
        ucb28 = project_ZZ_edit.cb28.Text
        ucb45 = project_ZZ_edit.cb45.Text
        ucb71 = project_ZZ_edit.cb71.Text
        ucb54 = project_ZZ_edit.cb54.Text
        ucb55 = project_ZZ_edit.cb55.Text
        ucb25 = project_ZZ_edit.cb25.Text
        ucb40x = project_ZZ_edit.cb40x.Text
        ucb72 = project_ZZ_edit.cb72.Text
        ucb16 = project_ZZ_edit.cb16.Text
        ucb23 = project_ZZ_edit.cb23.Text
        ucb74 = project_ZZ_edit.cb74.Text
        ucb75 = project_ZZ_edit.cb75.Text
        ucb76 = project_ZZ_edit.cb76.Text

        ' xp3 and xp4 are the final two fields in the record, after cb76.
        uxp3 = project_ZZ_edit.xp3.Text
        uxp4 = project_ZZ_edit.xp4.Text


        Dim txt As Integer
        Dim xx As String
        ' Builds the output path by cutting a fixed three characters from the end of file_name.
        ' For example, "job.abc" has length 7, so Left keeps 4 characters, "job.", and the path
        ' becomes "job.equ".
        txt = Len(file_name)
        ' No check is made that the extension really has three letters. "job.ab" would keep "job"
        ' and give "jobequ". A file_name shorter than three characters gives Left a negative
        ' length, which raises an ArgumentException.
        txt = txt - 3
        xx = Microsoft.VisualBasic.Left(file_name, txt)

        ' CreateText opens the file for UTF-8 text and overwrites any existing file at that path,
        ' so each save fully replaces the previous one. The writer is held in the module-level sw,
        ' not a local variable.
        sw = System.IO.File.CreateText(xx & "equ")
        ' A value holding a comma or a double quote is enclosed in quotes, so it stays in its
        ' field. The first three Write calls end with a comma so the next
        ' call continues the same record.
        sw.Write(quote_field(ucbw) & "," & quote_field(ucbx) & "," & quote_field(ucby) & "," & quote_field(ucb61) & "," & quote_field(ucbz) & "," & quote_field(ucb2) & "," & quote_field(ucb3) & "," & quote_field(ucb11) & "," & quote_field(ucb1) & "," & quote_field(ucb29) & "," & quote_field(ucb65) & "," & quote_field(ucb66) & "," & quote_field(ubs) & "," & quote_field(upl) & "," & quote_field(ucf) & "," & quote_field(ura) & "," & quote_field(uqr) & "," & quote_field(up1bs) & "," & quote_field(up1pl) & "," & quote_field(up1cf) & "," & quote_field(up1ra) & "," & quote_field(up1qr) & "," & quote_field(up2bs) & "," & quote_field(up2pl) & "," & quote_field(up2cf) & "," & quote_field(up2ra) & "," & quote_field(up2qr) & "," & quote_field(ucb36x) & "," & quote_field(ucb68) & "," & quote_field(ucb1x) & "," & quote_field(ucb1y) & "," & quote_field(uhp1) & "," & quote_field(ulp1) & "," & quote_field(uhp2) & "," & quote_field(ulp2) & "," & quote_field(uhp3) & "," & quote_field(ulp3) & "," & quote_field(uhp4) & "," & quote_field(ulp4) & "," & quote_field(ut1) & "," & quote_field(ut2) & "," & quote_field(ut3) & "," & quote_field(ut4) & "," & quote_field(ut5) & "," & quote_field(ut6) & "," & quote_field(ut7) & "," & quote_field(ut8) & "," & quote_field(ut9) & "," & quote_field(ucb60) & "," & quote_field(ucb52) & "," & quote_field(uxp1) & "," & quote_field(uxp2) & ",")
        ' The second part of the record continues on the same line because the previous Write
        ' ended with a comma and no line break was written. Its last value, ucb33x, is also
        ' followed by a comma so the Z values join straight on.
        sw.Write(quote_field(ucb10) & "," & quote_field(ucb12) & "," & quote_field(ucb13) & "," & quote_field(ucb14) & "," & quote_field(ucb15) & "," & quote_field(ucb17) & "," & quote_field(ucb18) & "," & quote_field(ucb19) & "," & quote_field(ucb20) & "," & quote_field(ucb20x) & "," & quote_field(ucb20y) & "," & quote_field(ucb21) & "," & quote_field(ucb21x) & "," & quote_field(ucb22) & "," & quote_field(ucb6x) & "," & quote_field(ucb6y) & "," & quote_field(ucb36) & "," & quote_field(ucb37) & "," & quote_field(ucb38) & "," & quote_field(ucb39) & "," & quote_field(ucb30) & "," & quote_field(ucb31) & "," & quote_field(ucb32) & "," & quote_field(ucb15x) & "," & quote_field(ucb13x) & "," & quote_field(ucb15y) & "," & quote_field(ucb33) & "," & quote_field(ucb33x) & ",")
        ' Third part of the record. Like the one before it, it closes with a trailing comma so
        ' that the ZZ values continue the same record.
        sw.Write(quote_field(ucb34) & "," & quote_field(ucb35) & "," & quote_field(ucb40) & "," & quote_field(ucb41) & "," & quote_field(ucb42) & "," & quote_field(ucb43) & "," & quote_field(ucb43x) & "," & quote_field(ucb58) & "," & quote_field(ucb44) & "," & quote_field(ucb46) & "," & quote_field(ucb47) & "," & quote_field(ucb57) & "," & quote_field(ucb48) & "," & quote_field(ucb50) & "," & quote_field(ucb49) & "," & quote_field(ucb51) & "," & quote_field(ucb67) & "," & quote_field(ucb30x) & "," & quote_field(ucb15z) & "," & quote_field(ucb20z) & "," & quote_field(ucb69) & "," & quote_field(ucb70) & "," & quote_field(ucb8y) & "," & quote_field(ucb53) & "," & quote_field(ucb21y) & "," & quote_field(ucb59) & "," & quote_field(ucb73) & "," & quote_field(ucb62) & "," & quote_field(ucb63) & ",")
        ' The final Write has no trailing comma, which ends the record. Write, not WriteLine, is
        ' used throughout, so the file is a single line with no line terminator.
        sw.Write(quote_field(ucb4) & "," & quote_field(ucb5) & "," & quote_field(ucb6) & "," & quote_field(ucb7) & "," & quote_field(ucb8) & "," & quote_field(ucb8x) & "," & quote_field(ucb9) & "," & quote_field(ucb64) & "," & quote_field(ubva) & "," & quote_field(uitr) & "," & quote_field(ucb24) & "," & quote_field(ucb56) & "," & quote_field(ucb26) & "," & quote_field(ucb27) & "," & quote_field(ucb28) & "," & quote_field(ucb45) & "," & quote_field(ucb71) & "," & quote_field(ucb54) & "," & quote_field(ucb55) & "," & quote_field(ucb25) & "," & quote_field(ucb40x) & "," & quote_field(ucb72) & "," & quote_field(ucb16) & "," & quote_field(ucb23) & "," & quote_field(ucb74) & "," & quote_field(ucb75) & "," & quote_field(ucb76) & "," & quote_field(uxp3) & "," & quote_field(uxp4))
        ' Closing flushes the buffered text to disk. Until this runs, the file may be empty or
        ' hold only part of the record.
        sw.Close()
        sw.Dispose()
    End Sub

End Module
