Module L_File_aux
    ' legge una stringa e se l'ultimo carattere e'
    ' uno "\" lo deleta
    Function clear_ending_bar(ByVal a As String) As String
        ' Trim runs first, so trailing spaces do not hide the bar. Only one bar is removed, so
        ' "a\\" becomes "a\".
        a = Trim(a)
        If Right(a, 1) = "\" Then
            a = Left(a, Len(a) - 1)
        End If
        clear_ending_bar = a
    End Function

    ' legge una stringa e se l'ultimo carattere non e' 
    ' un "\" lo aggiunge
    Function add_ending_bar(ByVal s As String) As String
        ' There is no Trim here, unlike the other helpers. An empty string becomes "\" alone.
        If Len(s) > 0 Then
            If (Right(s, 1) <> "\") Then
                add_ending_bar = s & "\"
            Else
                add_ending_bar = s
            End If
        Else
            add_ending_bar = "\"
        End If
    End Function

    ' legge una stringa e se il primo carattere e'
    ' uno "." lo deleta
    Function clear_starting_point(ByVal a As String) As String
        a = Trim(a)
        If Left(a, 1) = "." Then
            a = Right(a, Len(a) - 1)
        End If
        clear_starting_point = a
    End Function

    ' legge una stringa e da true in corrispondenza della risposta yes
    Function true_false_from_yes_no(ByVal a As String) As Boolean
        ' A Y or S anywhere in the text counts, so "yes", "si" and "S" all give True. Empty input
        ' gives False.
        a = UCase(a)
        true_false_from_yes_no = False
        If InStr(a, "Y") Then true_false_from_yes_no = True
        If InStr(a, "S") Then true_false_from_yes_no = True
    End Function

    ' legge una stringa e se il primo carattere e'
    ' uno "/" lo deleta
    Function clear_starting_forward_bar(ByVal a As String) As String
        a = Trim(a)
        If Left(a, 1) = "/" Then
            a = Right(a, Len(a) - 1)
        End If
        clear_starting_forward_bar = a
    End Function

    ' restituisce al piu' n caratteri dalla stringa
    Function trim_to_n_char(ByVal a As String, ByVal n As Integer) As String
        a = Trim(a)
        If Len(a) > n Then
            a = Left(a, n)
        End If
        trim_to_n_char = a
    End Function
End Module
