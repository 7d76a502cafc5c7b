Imports System.Net
Imports System.Text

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
        Assert.False(File.Exists(Path.Combine(IniRead.sz_temporary_path, "geppo.cn")))
    End Sub

    <Fact>
    Sub A_negative_value_written_reads_back()
        M_cn_connection.StartConnection()
        M_cn_connection.Write_NC_var(IniRead.nVar_prg_1_ok, -2)
        Assert.Equal(CShort(-2), M_cn_connection.Read_Nc_var(IniRead.nVar_prg_1_ok))
    End Sub

    <Fact>
    Sub A_boot_phase_other_than_4_leaves_the_session_unconnected()
        ' A controller still booting: it answers phase 2.
        Dim controller As New HttpListener()
        controller.Prefixes.Add("http://127.0.0.3:8080/")
        controller.Start()
        controller.BeginGetContext(
            Sub(result)
                Dim context As HttpListenerContext = controller.EndGetContext(result)
                Dim reply() As Byte = Encoding.UTF8.GetBytes("<s:Envelope xmlns:s=""http://schemas.xmlsoap.org/soap/envelope/""><s:Body><BootPhaseEnquiryResponse xmlns=""urn:OPENcontrol""><BootPhaseEnquiryResult><retval>1</retval><Phase>2</Phase></BootPhaseEnquiryResult></BootPhaseEnquiryResponse></s:Body></s:Envelope>")
                context.Response.ContentType = "text/xml; charset=utf-8"
                context.Response.OutputStream.Write(reply, 0, reply.Length)
                context.Response.Close()
            End Sub, Nothing)
        IniRead.szNameNC = "127.0.0.3"
        Try
            Dim captions As List(Of String) = BoxesClosed(AddressOf M_cn_connection.StartConnection)
            Assert.Equal(2, captions.Count)
            Assert.Equal(Message.msg(10), captions(1))
            Assert.False(M_cn_connection.CnOsai.Connected)
        Finally
            controller.Close()
            IniRead.Ini_read()
        End Try
    End Sub

End Class
