Imports System.Net

<Collection("program")>
Public Class OpenControlTests

    <Fact>
    Sub R_var_reads_back_each_value_that_W1_to_W5_write()
        Dim form As FrmMain = ShownForm()
        Try
            Dim writes() As Button = {form.BtnWrite1OldOsai, form.BtnWrite2OldOsai, form.BtnWrite3OldOsai, form.BtnWrite4OldOsai, form.BtnWrite5OldOsai}
            For n As Integer = 1 To 5
                writes(n - 1).PerformClick()
                form.BtnReadOldOsai.PerformClick()
                ' Button n writes n, so each read must show the latest write, not an earlier one.
                Assert.Equal(n.ToString, form.LblReadOldOsai.Text)
            Next
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Sub Send_file_without_b_send_file_puts_the_test_program_as_GEPPO()
        Dim arrived As String = StandInFile("127.0.0.1", "PROGRAMS", "GEPPO")
        File.Delete(arrived)
        Dim form As FrmMain = ShownForm()
        Try
            form.Btn_test_file.PerformClick()
        Finally
            form.Close()
        End Try
        Assert.Contains("; saluti da Geppo", File.ReadAllText(arrived))
        ' The test program reaches the controller without leaving geppo.cn in the temporary
        ' folder.
        Assert.False(File.Exists(Path.Combine(IniRead.sz_temporary_path, "geppo.cn")))
    End Sub

    <Fact>
    Sub A_negative_word_its_top_bit_and_a_double_read_back()
        M_cn_connection.StartConnection()
        M_cn_connection.Write_NC_var(IniRead.nVar_prg_1_ok, -2)
        Assert.Equal(CShort(-2), M_cn_connection.Read_Nc_var(IniRead.nVar_prg_1_ok))
        Dim var As New ComCNOsai.stVAR With {.nAddress = IniRead.nVar_prg_1_ok, .nBit = 15, .nNumCn = 1, .szVarName = ""}
        ' As a 16-bit word -2 is 1111111111111110, so bit 15, the sign bit, reads 1.
        Assert.Equal(CShort(1), M_cn_connection.CnOsai.ReadBoolVar(var, 1))
        Assert.True(M_cn_connection.CnOsai.WriteDoubleVar(var, -1.5, 1))
        Assert.Equal(-1.5, M_cn_connection.CnOsai.ReadDoubleVar(var, 1))
    End Sub

    <Fact>
    Sub A_boot_phase_other_than_4_leaves_the_session_unconnected()
        ' A controller still booting: it answers phase 2.
        Dim booting As HttpListener = Controller("127.0.0.3", New Dictionary(Of String, String) From {{"BootPhaseEnquiry", "<retval>1</retval><Phase>2</Phase>"}})
        IniRead.szNameNC = "127.0.0.3"
        Try
            Dim captions As List(Of String) = BoxesClosed(AddressOf M_cn_connection.StartConnection)
            ' StartConnection opens two message boxes here, and BoxesClosed closes them on its own
            ' thread so the test does not wait on them.
            Assert.Equal(2, captions.Count)
            Assert.Equal(Message.msg(10), captions(1))
            Assert.False(M_cn_connection.CnOsai.Connected)
        Finally
            booting.Close()
            IniRead.Ini_read()
        End Try
    End Sub

    <Fact>
    Sub A_refused_mode_change_the_actual_tool_and_a_lost_controller_are_told_as_they_are()
        Dim machine As HttpListener = Controller("127.0.0.3", New Dictionary(Of String, String) From {
            {"BootPhaseEnquiry", "<retval>1</retval><Phase>4</Phase>"},
            {"SetProcessMode", "<retval>-1</retval><ErrClass>3</ErrClass><ErrNum>7</ErrNum>"},
            {"GetNcInfo1", "<retval>1</retval><GetInfo><actualtool>5</actualtool><progrtool>7</progrtool></GetInfo>"}})
        Dim session As New Open_Series("127.0.0.3", False)
        Try
            Assert.True(session.OpenSession())
            ' SetProcessMode answers retval -1 with error class 3 and number 7, so the switch to
            ' automatic mode is refused.
            Assert.False(session.SetAutoMode())
            ' GetNcInfo1 gives actualtool 5 and progrtool 7, and the result must be the actual
            ' one.
            Assert.Equal(5.0, session.GetActualTool())
        Finally
            machine.Close()
        End Try
        BoxesClosed(Sub() session.OpenSession())
        Assert.False(session.Connected)
    End Sub

End Class
