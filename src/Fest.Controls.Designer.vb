Partial Class Фест
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


    Friend WithEvents SoundCheck_кн As System.Windows.Forms.Button
    Friend WithEvents StartAll_кн As System.Windows.Forms.Button
    Friend WithEvents ControlFn_кн As System.Windows.Forms.Button
    Friend WithEvents ЭлКлк_Л As System.Windows.Forms.Label
    Friend WithEvents OpenOt4eti_кн As System.Windows.Forms.Button
    Friend WithEvents StopAll_кн As System.Windows.Forms.Button
    Friend WithEvents СохранитьНастр_кн As System.Windows.Forms.Button
    Friend WithEvents Nastr_кн As System.Windows.Forms.Button
    Friend WithEvents ПоказатьСкрытьФЗД_кн As System.Windows.Forms.Button
    Private WithEvents TreyTrigger_кн As System.Windows.Forms.Button
    Friend WithEvents ShowFOTOot4et_кн As System.Windows.Forms.Button
    Private WithEvents SerfingOnOff_кн As System.Windows.Forms.Button
    Friend WithEvents Фн_Тмр_НЕ_ИСПОЛЬЗСЯ As System.Windows.Forms.Timer
    Friend WithEvents ЭлКлк_Тмр As System.Windows.Forms.Timer
    Friend WithEvents ДеньНочь_кн As System.Windows.Forms.Button
    Friend WithEvents НазвКанала_Л As System.Windows.Forms.Label
    Friend WithEvents ObnovitNastr_кн As System.Windows.Forms.Button
    Friend WithEvents ShowTableOt4et_кн As System.Windows.Forms.Button
    Friend WithEvents ShowProsmotrForm_кн As System.Windows.Forms.Button
    Friend WithEvents AlarmOnOff_ALL_Л As System.Windows.Forms.Label
    Private WithEvents УдалениеОтчётов_тмр As System.Windows.Forms.Timer
    Friend WithEvents Свернуть_кн As System.Windows.Forms.Button
    Friend WithEvents CloseProg_кн As System.Windows.Forms.Button
    Friend WithEvents PlaySOUNDs_кн As System.Windows.Forms.Button
    Friend WithEvents StopSound_кн As System.Windows.Forms.Button
    Friend WithEvents ЭлКлкSS_Л As System.Windows.Forms.Label
    Friend WithEvents ЭлКлкHH_Л As System.Windows.Forms.Label
    Friend WithEvents MMMM_Lbl As System.Windows.Forms.Label
    Friend WithEvents ИндТаймера_PB As System.Windows.Forms.PictureBox
    Friend WithEvents age_LL As System.Windows.Forms.PictureBox
    Friend WithEvents age_RR As System.Windows.Forms.PictureBox
    Friend WithEvents age_BB As System.Windows.Forms.PictureBox
    Friend WithEvents age_TT As System.Windows.Forms.PictureBox
    Friend WithEvents ПереключКан_тмр As System.Windows.Forms.Timer
    Friend WithEvents Fn_тмр As System.Windows.Forms.Timer
    Friend WithEvents ПоказатьСкрытьФР_кн As System.Windows.Forms.Button
    Private WithEvents ПоказатьСкрытьЭкр_кн As System.Windows.Forms.Button
    Friend WithEvents Pause_grey_bttn As System.Windows.Forms.Button
    Friend WithEvents Pause_red_bttn As System.Windows.Forms.Button
    Friend WithEvents MTLicon_PB As System.Windows.Forms.PictureBox
    Friend WithEvents ПанельКН As System.Windows.Forms.Panel
    Friend WithEvents ПанельЧАСОВ As System.Windows.Forms.Panel
    Friend WithEvents TT As System.Windows.Forms.ToolTip
    Friend WithEvents VolumeBehold_lbl As System.Windows.Forms.Label
    Friend WithEvents DvizhokGrBehold As System.Windows.Forms.PictureBox
    Friend WithEvents LynkaZapisi As System.Windows.Forms.PictureBox
    Friend WithEvents Zv_lbl As System.Windows.Forms.Label
    Friend WithEvents R_lbl As System.Windows.Forms.Label
    Friend WithEvents L_lbl As System.Windows.Forms.Label
    Friend WithEvents ZakrYrovnaNetZvyka_PB As System.Windows.Forms.PictureBox
    Friend WithEvents FonNetZvyka_PB As System.Windows.Forms.PictureBox
    Friend WithEvents Zakr_RR As System.Windows.Forms.PictureBox
    Friend WithEvents YrovenR_PB As System.Windows.Forms.PictureBox
    Friend WithEvents Zakr_LL As System.Windows.Forms.PictureBox
    Friend WithEvents YrovenL_PB As System.Windows.Forms.PictureBox
    Friend WithEvents Fn_lbl As System.Windows.Forms.Label
    Friend WithEvents Fnes_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LR_S4_Zakr_Fn_PB As System.Windows.Forms.PictureBox
    Friend WithEvents LR_S4Fn_L_PB As System.Windows.Forms.PictureBox
#End Region

End Class
