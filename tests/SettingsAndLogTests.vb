''' <summary>
''' Checks the settings helpers that read yes/no values and trim folder paths, and the log's restart
''' once it grows past its limit.
''' </summary>
<Collection("program")>
Public Class SettingsAndLogTests

    <Fact>
    Sub Settings_values_yes_no_and_ending_bar()
        Assert.True(L_File_aux.true_false_from_yes_no("yes"))
        Assert.True(L_File_aux.true_false_from_yes_no("si"))
        Assert.False(L_File_aux.true_false_from_yes_no("no"))
        Assert.False(L_File_aux.true_false_from_yes_no(""))
        ' Surrounding spaces and the trailing backslash are dropped, and a path without them comes
        ' back unchanged.
        Assert.Equal("/tmp/nc", L_File_aux.clear_ending_bar(" /tmp/nc\ "))
        Assert.Equal("/tmp/nc", L_File_aux.clear_ending_bar("/tmp/nc"))
    End Sub

    <Fact>
    Sub The_log_starts_afresh_past_its_limit()
        Dim szFile As String = Path.GetTempFileName()
        Try
            Log.init(szFile)
            Log.write(New String("x"c, 1000001))
            Log.write("after")
            Dim lines() As String = File.ReadAllLines(szFile)
            ' The 1,000,001 characters pass the limit, so the next write starts the file again
            ' with only "after".
            Assert.Single(lines)
            Assert.EndsWith(" after", lines(0))
        Finally
            Log.init(IniRead.szLogFileName)
            File.Delete(szFile)
        End Try
    End Sub

End Class
