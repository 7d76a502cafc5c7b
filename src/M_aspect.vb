''' <summary>
''' Sets up the main form at startup: init fixes the exit button's position and size, fills its
''' caption and the status label captions from Message.msg, and makes the status labels visible. It
''' then reveals groups of test controls only when their IniRead flags are set. The private helpers
''' each touch only BtnExit. Message.init must already have loaded msg, because init reads entries
''' 36, 37 and 21 of it.
''' </summary>
Module M_aspect

    ' --------------------------------------------------------------------------------
    Const BUTTON_TOP As Integer = 380
    Const BUTTON_WIDTH As Integer = 75
    Const BUTTON_HEIGHT As Integer = 40

    ' --------------------------------------------------------------------------------
    Sub init()
        With FrmMain
            Button_init()

            .LblProgramName.Text = "---------"

            ' msg holds the message file's lines starting at index 0, so msg(36) is the file's
            ' 37th line.
            .LblCurrentProgram.Text = Message.msg(36)
            .LblMachineStatus.Text = Message.msg(37)

            button_text()
            button_visibility()

            .LblConnected.Visible = True
            .LblProgramName.Visible = True
            .LblMachineStatus.Visible = True
            .LblMachState.Visible = True
            .LblCurrentProgram.Visible = True
            .LblNcStatus.Visible = True

            If (IniRead.b_BarCodeInput_enabled Or IniRead.b_FileInputMode_enabled) And IniRead.pRegistered Then
            End If
            If IniRead.b_debug Then
                .BtnSim0.Visible = True
                .BtnSim1.Visible = True
                .BtnSim2.Visible = True
                .BtnSim3.Visible = True
                .BtnSim4.Visible = True
                .BtnSim5.Visible = True
                .LblSimPrgSent1.Visible = True
                .LblSimPrgSent2.Visible = True
            End If
            ' And binds tighter than Or, so these controls appear when b_test_nc is set on its
            ' own, or when b_force_S10WLK32 and b_verbose are both set. With nVar_NC_state set to
            ' 100, the read button's caption is "R var 100".
            If IniRead.b_force_S10WLK32 And IniRead.b_verbose Or IniRead.b_test_nc Then
                .BtnReadOldOsai.Visible = True
                .BtnWrite1OldOsai.Visible = True
                .BtnWrite2OldOsai.Visible = True
                .BtnWrite3OldOsai.Visible = True
                .BtnWrite4OldOsai.Visible = True
                .BtnWrite5OldOsai.Visible = True
                .LblReadOldOsai.Visible = True
                .BtnReadOldOsai.Text = "R var " + IniRead.nVar_NC_state.ToString
                .BtnWrite1OldOsai.Text = "W1"
                .BtnWrite2OldOsai.Text = "W2"
                .BtnWrite3OldOsai.Text = "W3"
                .BtnWrite4OldOsai.Text = "W4"
                .BtnWrite5OldOsai.Text = "W5"
            End If
            ' The same precedence applies: b_send_file alone shows the test-file button, and
            ' otherwise b_win7 and b_test_nc must both be set.
            If IniRead.b_win7 And IniRead.b_test_nc Or IniRead.b_send_file Then
                .Btn_test_file.Visible = True
            End If
        End With
    End Sub

    ' --------------------------------------------------------------------------------
    Private Sub Button_init()
        With FrmMain
            .BtnExit.Top = BUTTON_TOP
            .BtnExit.Width = BUTTON_WIDTH
            .BtnExit.Height = BUTTON_HEIGHT
            .BtnExit.Left = 220

        End With
    End Sub

    ' --------------------------------------------------------------------------------
    Private Sub button_visibility()
        With FrmMain
            .BtnExit.Visible = True
        End With

    End Sub
    ' --------------------------------------------------------------------------------
    Private Sub button_text()
        With FrmMain
            .BtnExit.Text = Message.msg(21)
        End With

    End Sub

End Module
