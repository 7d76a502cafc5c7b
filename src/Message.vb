' Loads the message table: init reads each line of messages\<ProductName>.msg under the startup
' folder into msg, one entry per line. It shows a critical box when the file is missing or cannot
' be read.
Imports System.IO.File

Public Module Message
    Public msg() As String
    Public Sub init()
        Dim szLinguaPath As String = Application.StartupPath & "\messages\" & Application.ProductName & ".msg"
        If Exists(szLinguaPath) Then
            Try
                msg = ReadAllLines(szLinguaPath)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Error !")
            End Try
        Else
            MsgBox("  Missing message file :" + Chr(13) + Chr(10) + szLinguaPath, MsgBoxStyle.Critical, "Error 3 :")
        End If
    End Sub
End Module
