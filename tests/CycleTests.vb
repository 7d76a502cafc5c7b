''' <summary>
''' Runs one cycle of the state machine against the OPENcontrol servers the collection fixture
''' starts, and checks copying a file to the controller with a real source file and with an empty
''' source path.
''' </summary>
<Collection("program")>
Public Class CycleTests

    <Theory>
    <InlineData("127.0.0.1", 3)>
    <InlineData("127.0.0.2", 25)>
    Sub The_cycle_shows_the_bitmap_and_the_state_variable(ByVal host As String, ByVal nBitmap As Integer)
        IniRead.szNameNC = host
        Try
            M_cn_connection.StartConnection()
            M_cn_connection.Write_NC_var(IniRead.nVar_NC_state, 7)
            M_state_machine.go()
            Dim text As String = Global.zalveVan.My.MyProject.Forms.FrmMain.LblMapoIOB.Text
            Assert.Contains("Bitmap IOB:" & vbCrLf & nBitmap & vbCrLf, text)
            Assert.EndsWith("Variabile 100: 7", text)
        Finally
            IniRead.Ini_read()
        End Try
    End Sub

    <Fact>
    Sub A_chosen_file_is_copied_and_a_missing_one_is_not()
        M_cn_connection.StartConnection()
        Dim chosen As String = Path.GetTempFileName()
        File.WriteAllText(chosen, "G00")
        Dim arrived As String = StandInFile("127.0.0.1", "PROGRAMS", "PRG", "door")
        ' Clears a file left by an earlier run, so the read below proves this copy wrote it.
        File.Delete(arrived)
        Assert.Equal(M_state_machine.OK_RET, M_state_machine.my_f_____copy_file_to_nc(chosen, "PRG\door"))
        Assert.Equal("G00", File.ReadAllText(arrived))
        File.Delete(arrived)
        Assert.Equal(M_state_machine.ERR_RET, M_state_machine.my_f_____copy_file_to_nc("", "PRG\door"))
        Assert.False(File.Exists(arrived))
        ' The empty source name leaves two spaces after "copying".
        Assert.Contains("Error copying  to PRG\door", LogText())
        File.Delete(chosen)
    End Sub

End Class
