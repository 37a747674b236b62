Module Module1

    Public done As Boolean
    Public clicked As Boolean

    ''' <summary>
    ''' Raw CSV text for one company, named in the column order read by Value_Momentum_Load. Numeric
    ''' fields are converted with Val only where used, so blanks count as 0.
    ''' </summary>
    Public ucbw, ucbx, ucby, ucbz, ucb1, ucb2, ucb3, ucb4, ucb5, ucb6, ucb7, ucb8, ucb9, ucb10, ucb11,
    ucb12, ucb13, ucb14, ucb15, ucb16, ucb17, ucb18, ucb19, ucb20, ucb20x, ucb20y, ucb20z, ucb21, ucb21x, ucb21y, ucb22, _
    ucb23, ucb24, ucb25, ucb26, ucb27, ucb28, ucb29, ucb30, ucb30x, ucb31, ucb32, ucb33, ucb33x, ucb34, ucb35, ucb36, _
    ucb36x, ucb37, ucb38, ucb39, ucb40, ucb40x, ucb41, ucb42, ucb43, ucb43x, ucb44, ucb45, ucb46, ucb47, ucb48, ucb49, ucb50, _
    ucb51, ucb52, ucb53, ucb54, ucb55, ucb56, ucb57, ucb58, ucb59, ucb60, ucb61, ucb62, ucb63, ucb64, ucb65, _
    ucb66, ucb67, ucb68, ucb69, ucb70, ucb71, ucb72, ucb73, ucb74, ucb75, ucb76, ubs, upl, ucf, ura, uqr, _
    up1bs, up1pl, up1cf, up1ra, up1qr, _
    up2bs, up2pl, up2cf, up2ra, up2qr, ubva, uitr, _
    uxp1, uxp2, uxp3, uxp4, _
    ucb1x, ucb1y, _
   ucb6x, ucb6y, _
    ucb8x, ucb8y, _
    ucb13x, ucb15x, ucb15y, ucb15z, _
    uhp1, uhp2, uhp3, uhp4, ulp1, ulp2, ulp3, ulp4, _
    ut1, ut2, ut3, ut4, ut5, ut6, ut7, ut8, ut9 As String

    Public source_file_name, file_name, current_selection, zzz, lf, a1 As String
    Public line1 As Boolean
    Public last_line(1) As String
End Module
