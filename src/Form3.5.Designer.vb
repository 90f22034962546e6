Partial Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents ds1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents pbut_c1 As System.Windows.Forms.Button
    Friend WithEvents pbut_c5 As System.Windows.Forms.Button
    Friend WithEvents pbut_c4 As System.Windows.Forms.Button
    Friend WithEvents pbut_c3 As System.Windows.Forms.Button
    Friend WithEvents pbut_c2 As System.Windows.Forms.Button
    Friend WithEvents t_pb As System.Windows.Forms.Button
    Friend WithEvents dc_pb As System.Windows.Forms.Button
    Friend WithEvents cdr_pb As System.Windows.Forms.Button
    Friend WithEvents rem_pb As System.Windows.Forms.Button
    Friend WithEvents ret_pb As System.Windows.Forms.Button
    Friend WithEvents uc_tcp_pb As System.Windows.Forms.Button
    Friend WithEvents uch_pb As System.Windows.Forms.Button
    Friend WithEvents cu_pb As System.Windows.Forms.Button
    Friend WithEvents nsew_pb As System.Windows.Forms.Button
    Friend WithEvents chh_pb As System.Windows.Forms.Button
    Friend WithEvents cca_pb As System.Windows.Forms.Button
    Friend WithEvents ushad_1_pb As System.Windows.Forms.Button
    Friend WithEvents esh_pb As System.Windows.Forms.Button
    Friend WithEvents cshad_1_pb As System.Windows.Forms.Button
    Friend WithEvents pd_merge_pb As System.Windows.Forms.Button
    Friend WithEvents tcp_rpa_1h_pb As System.Windows.Forms.Button
    Friend WithEvents pd2_pb As System.Windows.Forms.Button
    Friend WithEvents pdb2_pb As System.Windows.Forms.Button
    Friend WithEvents pd20_pb As System.Windows.Forms.Button
    Friend WithEvents pd1_pb As System.Windows.Forms.Button
    Friend WithEvents he_ob_pb As System.Windows.Forms.Button
    Friend WithEvents sm_ob_pb As System.Windows.Forms.Button
    Friend WithEvents wo_ob_pb As System.Windows.Forms.Button
    Friend WithEvents sh_ob_pb As System.Windows.Forms.Button
    Friend WithEvents re_ob_pb As System.Windows.Forms.Button
    Friend WithEvents mi_ob_pb As System.Windows.Forms.Button
    Friend WithEvents st_ob_pb As System.Windows.Forms.Button
    Friend WithEvents ush_pb As System.Windows.Forms.Button
    Friend WithEvents group_text_pb As System.Windows.Forms.Button
    Friend WithEvents blh_pb As System.Windows.Forms.Button
    Friend WithEvents group_pb As System.Windows.Forms.Button
    Friend WithEvents spare_2_pb As System.Windows.Forms.Button
End Class
