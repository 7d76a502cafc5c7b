''' <summary>
''' Bridges machine-level names to M_cn_connection. get_machine_state reads the NC state variable
''' into M_state_machine.machine_state, and the two setters write the given value to the configured
''' program-OK variables.
''' </summary>
Module M_machine
    ' --------------------------------------------------------------------------------------
    Sub get_machine_state()

        machine_state = M_cn_connection.Read_Nc_var(IniRead.nVar_NC_state)

    End Sub

    ' --------------------------------------------------------------------------------------
    Sub set_var_prg_1_ok(ByVal state As Integer)
        M_cn_connection.Write_NC_var(IniRead.nVar_prg_1_ok, state)
    End Sub
    Sub set_var_prg_2_ok(ByVal state As Integer)
        M_cn_connection.Write_NC_var(IniRead.nVar_prg_2_ok, state)
    End Sub

End Module
