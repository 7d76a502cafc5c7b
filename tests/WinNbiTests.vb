''' <summary>
''' Checks the WinNBI path of the connection. With OPENcontrol off, StartConnection builds
''' ComCNOsai, or ComCNOSAIVB6 when b_no_WinNBI is set, and the form's buttons read, write and send
''' a file through it. The settings are read again from the ini file afterwards.
''' </summary>
<Collection("program")>
Public Class WinNbiTests

    ' The WinNBI link of the stand-in CndexLinkDotNet, to the controller named "cnc1".
    Private Shared Sub UseWinNbi(ByVal b_no_WinNBI As Boolean)
        IniRead.b_open_control = False
        ' With the other settings unchanged, this switch picks between the two WinNBI classes, as
        ' the two checks below show.
        IniRead.b_no_WinNBI = b_no_WinNBI
        IniRead.szNameNC = "cnc1"
        M_cn_connection.StartConnection()
    End Sub

    <Fact>
    Sub StartConnection_picks_the_WinNBI_class_and_connects()
        Try
            UseWinNbi(False)
            Assert.IsType(Of ComCNOsai)(M_cn_connection.CnOsai)
            Assert.True(M_cn_connection.CnOsai.Connected)
            UseWinNbi(True)
            Assert.IsType(Of ComCNOSAIVB6)(M_cn_connection.CnOsai)
            Assert.True(M_cn_connection.CnOsai.Connected)
        Finally
            IniRead.Ini_read()
        End Try
    End Sub

    <Fact>
    Sub R_var_reads_back_what_W4_wrote_and_send_file_reaches_the_controller()
        ' Files sent over this link land under the temporary folder, in CndexLinkDotNet/cnc1.
        Dim arrived As String = Path.Combine(Path.GetTempPath(), "CndexLinkDotNet", "cnc1", "GEPPO")
        File.Delete(arrived)
        Dim form As FrmMain = ShownForm()
        Try
            ' Called after the form is shown, so the buttons use the WinNBI connection instead of
            ' the one made at start.
            UseWinNbi(False)
            form.BtnWrite4OldOsai.PerformClick()
            form.BtnReadOldOsai.PerformClick()
            Assert.Equal("4", form.LblReadOldOsai.Text)
            form.Btn_test_file.PerformClick()
            Assert.Contains("; Ciao Mamma !", File.ReadAllText(arrived))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Sub An_empty_controller_name_does_not_connect()
        Try
            UseWinNbi(False)
            IniRead.szNameNC = ""
            Assert.Equal({Message.msg(10)}, BoxesClosed(AddressOf M_cn_connection.StartConnection))
            Assert.False(M_cn_connection.CnOsai.Connected)
            ' With no name the log has two spaces after "connecting".
            Assert.Contains(" Error connecting  No controller name given", LogText())
        Finally
            IniRead.Ini_read()
        End Try
    End Sub

End Class
