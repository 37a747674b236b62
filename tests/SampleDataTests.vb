Public Class SampleDataTests

    ''' <summary>
    ''' The shipped sample agrees with its statement files: Display Existing Share Data File, GOTO
    ''' NEXT re-reads every CSV that fields 12-26 name (no message box, only the next page opens),
    ''' and SAVE then writes back the very line that was loaded.
    ''' </summary>
    <Fact>
    Public Sub SampleStatementsGiveTheFieldsTheSampleHolds()
        UseSample()
        Dim loaded As String = File.ReadAllText(file_name)
        Dim page1 = AppForms.project_edit
        page1.Show()
        Dim shown = Modal(Sub() page1.Button11.PerformClick())
        Assert.Equal({AppForms.project_X_edit.Text}, shown.ToArray())
        file_name = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".equ")
        save_work_edit()
        Assert.Equal(loaded, File.ReadAllText(file_name))
        Assert.Equal(138, loaded.Split(","c).Length)
        ' Disposes the five pages, as their EXIT does, so the next test gets new ones.
        With AppForms
            .project_edit = Nothing : .project_X_edit = Nothing : .project_Y_Edit = Nothing
            .project_Z_edit = Nothing : .project_ZZ_edit = Nothing
        End With
    End Sub

End Class
