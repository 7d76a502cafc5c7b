''' <summary>
''' Checks the program's start through the main form: settings, messages, connection, timer and log.
''' Starts with changed settings come from rewriting the ini file just while the form is shown. Each
''' test that changes a setting reads the ini file again in Finally, so the next test begins from
''' the shipped values.
''' </summary>
<Collection("program")>
Public Class StartTests

    <Fact>
    Sub Start_reads_the_settings_and_messages_connects_and_logs()
        Dim form As FrmMain = ShownForm()
        Try
            Assert.IsType(Of Open_Series)(M_cn_connection.CnOsai)
            Assert.True(M_cn_connection.CnOsai.Connected)
            ' The shipped messages give "Exit" as message 21, and the button takes that text.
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
        ' StartedWith also drops the old controller object, so this start builds its own.
        Dim form As FrmMain = StartedWith("b_debug=no", "b_debug=yes")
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
            ' BtnSim1 was clicked last, so the index is 1.
            Assert.Equal(1, form.n_simulated_index)
        Finally
            form.Close()
            IniRead.Ini_read()
        End Try
    End Sub

    <Fact>
    Sub A_start_with_b_force_S10WLK32_over_WinNBI_creates_no_connection_and_the_cycle_reads_nothing()
        ' Both switches are flipped in the ini text, so the start makes no controller object at
        ' all.
        Dim form As FrmMain = StartedWith("b_open_control=yes", "b_open_control=no", "b_force_S10WLK32=no", "b_force_S10WLK32=yes")
        Try
            Assert.Null(M_cn_connection.CnOsai)
            Assert.True(form.Tmr_Main.Enabled)
            ' A cycle with no controller object must run without throwing.
            M_state_machine.go()
        Finally
            form.Close()
            IniRead.Ini_read()
        End Try
    End Sub

    <Fact>
    Sub A_controller_that_cannot_be_reached_fails_the_connection_check()
        IniRead.szNameNC = "127.0.0.4"
        Try
            Dim captions As List(Of String) = BoxesClosed(
                Sub()
                    M_cn_connection.StartConnection()
                    M_cn_connection.CheckConnection()
                End Sub)
            Assert.Equal(Message.msg(13), captions.Last())
            ' The failure is logged too, as the message followed by " - ".
            Assert.Contains(Message.msg(13) & " - ", LogText())
        Finally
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
