<Collection("program")>
Public Class StartTests

    <Fact>
    Sub Start_reads_the_settings_and_messages_connects_and_logs()
        Dim form As FrmMain = ShownForm()
        Try
            Assert.IsType(Of Open_Series)(M_cn_connection.CnOsai)
            Assert.True(M_cn_connection.CnOsai.Connected)
            Assert.Equal("Exit", Message.msg(21))
            Assert.Equal(Message.msg(21), form.BtnExit.Text)
            Assert.Equal("R var 100", form.BtnReadOldOsai.Text)
            Assert.True(form.Tmr_Main.Enabled)
            Assert.Contains("-----------START PROGRAM test Mitarix -------------------", LogText())
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Sub Debug_mode_highlights_the_simulation_button_clicked_and_greys_the_others()
        Dim ini As String = Path.Combine(Application.StartupPath, "zalveVan.ini")
        Dim shipped As String = File.ReadAllText(ini)
        File.WriteAllText(ini, shipped.Replace("b_debug=no", "b_debug=yes"))
        Dim form As FrmMain
        ' A debug start creates no controller object.
        M_cn_connection.CnOsai = Nothing
        Try
            form = ShownForm()
        Finally
            File.WriteAllText(ini, shipped)
        End Try
        Try
            Dim buttons() As Button = {form.BtnSim0, form.BtnSim1, form.BtnSim2, form.BtnSim3, form.BtnSim4, form.BtnSim5}
            Assert.True(form.LblSimPrgSent1.Visible And form.LblSimPrgSent2.Visible)
            ' The cycle, as the timer's tick runs it, keeps the program alive.
            M_state_machine.go()
            For Each clicked As Button In {form.BtnSim3, form.BtnSim1}
                clicked.PerformClick()
                For Each button As Button In buttons
                    Assert.Equal(If(button Is clicked, Color.LightCoral, Color.LightGray), button.BackColor)
                Next
            Next
            Assert.Equal(1, form.n_simulated_index)
        Finally
            form.Close()
            IniRead.Ini_read()
        End Try
    End Sub

    <Fact>
    Sub Exit_stops_the_timer()
        Dim form As FrmMain = ShownForm()
        Assert.True(form.Tmr_Main.Enabled)
        form.BtnExit.PerformClick()
        Assert.False(form.Tmr_Main.Enabled)
    End Sub

End Class
