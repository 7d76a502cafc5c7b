' Runs the application's main window: on load it stops a second running copy, reads the settings,
' starts messaging and the log, initializes the state machine and aspect modules, opens and checks
' the controller connection, and only then starts the timer whose ticks drive the state machine.
' Every shutdown path, whether the exit button, form closing or form disposal, goes through
' Terminate_properly, and a flag lets its work run once. The other buttons are manual tests: they
' pick a simulated index, read or write one controller variable, or send a program file to the
' controller.
Option Strict On
Option Explicit On

Imports System.Threading


Public Class FrmMain

    Public Const VERSION_ID As String = "1"
    ''' <summary>
    ''' Raised while a tick runs the state machine, so a tick that arrives during that work skips
    ''' it.
    ''' </summary>
    Public b_timer_busy As Boolean
    ''' <summary>
    ''' Set on the first call to Terminate_properly, so the Closing and Disposed events that
    ''' Application.Exit raises afterwards do nothing.
    ''' </summary>
    Dim b_exit_busy As Boolean = False
    ''' <summary>
    ''' Holds 0 to 5, set by the BtnSim buttons; the default 0 matches BtnSim0.
    ''' </summary>
    Public n_simulated_index As Integer = 0
    Public sz_usb_barcode_string As String

    ''' <summary>
    ''' The order matters: the log file name comes from IniRead, so settings are read before
    ''' Log.init, and the timer is enabled last so the first tick finds the modules and the
    ''' connection ready.
    ''' </summary>
    Private Sub My_initialize() Handles MyBase.Load


        ' Checked before any setup, so a second copy ends before it opens the log or the
        ' connection.
        CheckForExistingInstance()



        Me.Show()


        ' read system parameters
        IniRead.Ini_read()


        ' initialize the messagging provider
        Message.init()

        ' open log file ...
        Log.init(IniRead.szLogFileName)
        Log.write("-----------START PROGRAM test Mitarix -------------------")


        Init_Modules()


        M_cn_connection.StartConnection()

        M_cn_connection.CheckConnection()
        Timer_enable()

    End Sub

    Private Sub Dispose_form(sender As Object, e As EventArgs) Handles Me.Disposed
        Terminate_properly()

    End Sub
    Private Sub FrmMain_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Terminate_properly()
    End Sub

    Public Sub Terminate_properly()


        ' Guards against re-entry, because Application.Exit below raises the Closing event again,
        ' which calls this method.
        If Not b_exit_busy Then
            b_exit_busy = True
            ' The timer is stopped before the session closes, so no tick calls the state machine
            ' on a closed session.
            Timer_disable()
            Thread.Sleep(150)

            ' In debug mode the controller session is left as it is.
            If Not IniRead.b_debug Then

                ' CnOsai can be Nothing if the connection was never created.
                If (M_cn_connection.CnOsai IsNot Nothing) Then
                    M_cn_connection.CnOsai.CloseSession()
                End If

            End If

            Application.Exit()

        End If

    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Terminate_properly()
    End Sub


    Private Sub Init_Modules()
        M_state_machine.init()
        M_aspect.init()
    End Sub

    Public Sub CheckForExistingInstance()

        ' The count includes this process, so a value above 1 means another process with the same
        ' name is running; End then stops the program at once, and the rest of the Load handler
        ' never runs.
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            MessageBox.Show("Another copy of this program is already running", "More than 1 copy not allowed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

    End Sub

    ' --------------------------------------------------------------------
    ' TIMER ....  TIMER ....  TIMER ....  TIMER ....  TIMER ....  TIMER .
    ' ...  TIMER ....  TIMER ....  TIMER ....  TIMER ....  TIMER ....  .
    ' TIMER ....  TIMER ....  TIMER .. ..  TIMER .. ..  TIMER..  TIMER .
    ' --------------------------------------------------------------------

    Private Sub Timer_enable()
        ' The setting is narrowed with CInt, so a value beyond the Integer range throws; a value
        ' of zero or less is rejected by the timer.
        Tmr_Main.Interval = CInt(IniRead.lTimerInterval)
        Tmr_Main.Enabled = True
    End Sub

    Private Sub Timer_disable()
        Tmr_Main.Enabled = False
    End Sub

    ''' <summary>
    ''' The timer is disabled while go runs, so a long pass queues no ticks; after re-enabling, the
    ''' interval counts from the end of the pass.
    ''' </summary>
    Private Sub Tmr_Main_Tick(sender As Object, e As EventArgs) Handles Tmr_Main.Tick

        If Not b_timer_busy Then
            b_timer_busy = True
            Tmr_Main.Enabled = False

            M_state_machine.go()

            b_timer_busy = False
            Tmr_Main.Enabled = True

        End If

    End Sub


    ''' <summary>
    ''' Each BtnSim handler grays all six buttons first and then colours its own, so only the
    ''' selected button stays highlighted.
    ''' </summary>
    Private Sub BtnSim0_Click(sender As Object, e As EventArgs) Handles BtnSim0.Click
        n_simulated_index = 0
        gray_them_all()
        BtnSim0.BackColor = Color.LightCoral
    End Sub

    Private Sub BtnSim1_Click(sender As Object, e As EventArgs) Handles BtnSim1.Click
        n_simulated_index = 1
        gray_them_all()
        BtnSim1.BackColor = Color.LightCoral
    End Sub

    Private Sub BtnSim2_Click(sender As Object, e As EventArgs) Handles BtnSim2.Click
        n_simulated_index = 2
        gray_them_all()
        BtnSim2.BackColor = Color.LightCoral
    End Sub

    Private Sub BtnSim3_Click(sender As Object, e As EventArgs) Handles BtnSim3.Click
        n_simulated_index = 3
        gray_them_all()
        BtnSim3.BackColor = Color.LightCoral
    End Sub

    Private Sub BtnSim4_Click(sender As Object, e As EventArgs) Handles BtnSim4.Click
        n_simulated_index = 4
        gray_them_all()
        BtnSim4.BackColor = Color.LightCoral
    End Sub

    Private Sub BtnSim5_Click(sender As Object, e As EventArgs) Handles BtnSim5.Click
        n_simulated_index = 5
        gray_them_all()
        BtnSim5.BackColor = Color.LightCoral
    End Sub

    Private Sub gray_them_all()
        BtnSim0.BackColor = Color.LightGray
        BtnSim1.BackColor = Color.LightGray
        BtnSim2.BackColor = Color.LightGray
        BtnSim3.BackColor = Color.LightGray
        BtnSim4.BackColor = Color.LightGray
        BtnSim5.BackColor = Color.LightGray
    End Sub


    Private Sub LblSimPrgSent1_Click(sender As Object, e As EventArgs) Handles LblSimPrgSent1.Click

        LblSimPrgSent1.BackColor = Color.Azure
    End Sub

    Private Sub LblSimPrgSent2_Click(sender As Object, e As EventArgs) Handles LblSimPrgSent2.Click

        LblSimPrgSent2.BackColor = Color.Azure
    End Sub

    Private Sub BtnReadOldOsai_Click(sender As Object, e As EventArgs) Handles BtnReadOldOsai.Click

        ' The descriptor points at the NC-state variable, with bit 0, controller 1 and an empty
        ' name; CnOsai must already exist or the call throws.
        Dim stvar As New ComCNOsai.stVAR

        stvar.nAddress = IniRead.nVar_NC_state
        stvar.nBit = 0
        stvar.nNumCn = 1
        stvar.szVarName = ""

        LblReadOldOsai.Text = M_cn_connection.CnOsai.ReadShortVar(stvar, 1).ToString

    End Sub


    ''' <summary>
    ''' The five write buttons use the same descriptor and differ only in the second argument, which
    ''' is their own number from 1 to 5.
    ''' </summary>
    Private Sub BtnWrite1OldOsai_Click(sender As Object, e As EventArgs) Handles BtnWrite1OldOsai.Click
        Dim stvar As New ComCNOsai.stVAR

        stvar.nAddress = IniRead.nVar_NC_state
        stvar.nBit = 0
        stvar.nNumCn = 1
        stvar.szVarName = ""
        M_cn_connection.CnOsai.WriteShortVar(stvar, 1, 1)
    End Sub

    Private Sub BtnWrite2OldOsai_Click(sender As Object, e As EventArgs) Handles BtnWrite2OldOsai.Click
        Dim stvar As New ComCNOsai.stVAR

        stvar.nAddress = IniRead.nVar_NC_state
        stvar.nBit = 0
        stvar.nNumCn = 1
        stvar.szVarName = ""
        M_cn_connection.CnOsai.WriteShortVar(stvar, 2, 1)
    End Sub

    Private Sub BtnWrite3OldOsai_Click(sender As Object, e As EventArgs) Handles BtnWrite3OldOsai.Click
        Dim stvar As New ComCNOsai.stVAR

        stvar.nAddress = IniRead.nVar_NC_state
        stvar.nBit = 0
        stvar.nNumCn = 1
        stvar.szVarName = ""
        M_cn_connection.CnOsai.WriteShortVar(stvar, 3, 1)
    End Sub

    Private Sub BtnWrite4OldOsai_Click(sender As Object, e As EventArgs) Handles BtnWrite4OldOsai.Click
        Dim stvar As New ComCNOsai.stVAR

        stvar.nAddress = IniRead.nVar_NC_state
        stvar.nBit = 0
        stvar.nNumCn = 1
        stvar.szVarName = ""
        M_cn_connection.CnOsai.WriteShortVar(stvar, 4, 1)
    End Sub

    Private Sub BtnWrite5OldOsai_Click(sender As Object, e As EventArgs) Handles BtnWrite5OldOsai.Click
        Dim stvar As New ComCNOsai.stVAR

        stvar.nAddress = IniRead.nVar_NC_state
        stvar.nBit = 0
        stvar.nNumCn = 1
        stvar.szVarName = ""
        M_cn_connection.CnOsai.WriteShortVar(stvar, 5, 1)
    End Sub

    Private Sub Btn_test_file_Click(sender As Object, e As EventArgs) Handles Btn_test_file.Click

        ' This fixed path is used only for the generated test program; when b_send_file is set, it
        ' is replaced by the chosen file.
        Dim szFile As String = IniRead.sz_temporary_path & "\geppo.cn"

        If IniRead.b_send_file Then
            szFile = Ask_file()
            Dim szFile_name = System.IO.Path.GetFileNameWithoutExtension(szFile)
            ' The extension is dropped for the controller name, e.g. "C:\p\door.cn" becomes
            ' szDefaultPathNC & "\door". If the dialog was cancelled, szFile is empty and the copy
            ' sends nothing.
            Dim szNuovafile = IniRead.szDefaultPathNC & "\" & szFile_name
            M_state_machine.my_f_____copy_file_to_nc(szFile, szNuovafile)
        Else

            ' The generated program has four comment lines plus G00 and M00; the writer is closed
            ' before the copy so the content is on disk, and the local file is deleted once the
            ' copy returns.
            Dim fw As New System.IO.StreamWriter(szFile)

            fw.WriteLine("; ")
            fw.WriteLine("; Ciao Mamma !")
            fw.WriteLine("; ")
            fw.WriteLine("; saluti da Geppo")

            fw.WriteLine("G00")
            fw.WriteLine("M00")

            fw.Close()
            M_cn_connection.CnOsai.CopyFileToNC("", szFile, "GEPPO")
            ' erase file
            System.IO.File.Delete(szFile)

        End If


    End Sub

    ''' <summary>
    ''' Returns an empty string both when the dialog is cancelled and when it throws; in the second
    ''' case the error text is shown in a message box titled with the form's caption.
    ''' </summary>
    Public Function Ask_file() As String

        ' ritorna ""  se non ha trovato il file

        Dim szFile As String = ""

        Try

            With Me.OpenFileDialog1
                If .ShowDialog = DialogResult.OK Then
                    szFile = .FileName
                End If
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Text)
        End Try

        Return szFile



    End Function


End Class
