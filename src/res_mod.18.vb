Partial Module res_mod

    ' Not working yet (placeholder): the plot settings preview.
    Friend Sub do_new_plopp(ByVal mode As Byte, ByVal plot_idx As Short, ByVal w As Integer, ByVal h As Integer, ByVal kog As Byte, ByVal can_method As Byte, ByVal can_entity As Byte, ByVal can_line As Byte, ByVal can_points As Byte)
    End Sub

End Module
