Partial Class JHorasExtraordinarias
    Inherits InovarMais.Core.Web.FormBase

    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnRetroativos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtCoeficiente2Hora_Nocturno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_2Hora_Nocturno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorTotal2Hora_Nocturno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtCoeficiente1Hora_Nocturno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_1Hora_Nocturno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorTotal1Hora_Nocturno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtCoeficiente2Hora_Diurno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_2Hora_Diurno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorTotal2Hora_Diurno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtCoeficiente1Hora_Diurno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_1Hora_Diurno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorTotal1Hora_Diurno As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorFixo As Pessoal.TextBoxComVirgula
    Friend WithEvents GroupBox4 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtValorFixoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtCoeficiente2Hora_NocturnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_2Hora_NocturnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorTotal2Hora_NocturnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtCoeficiente1Hora_NocturnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_1Hora_NocturnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorTotal1Hora_NocturnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtCoeficiente2Hora_DiurnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_2Hora_DiurnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorTotal2Hora_DiurnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtCoeficiente1Hora_DiurnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtNumHoras_1Hora_DiurnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValorTotal1Hora_DiurnoR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtHoras2D_L As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValor2D_L As Pessoal.TextBoxComVirgula
    Friend WithEvents txtHoras1D_L As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValor1D_L As Pessoal.TextBoxComVirgula
    Friend WithEvents txtHoras2N_L As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValor2N_L As Pessoal.TextBoxComVirgula
    Friend WithEvents txtHoras1N_L As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValor1N_L As Pessoal.TextBoxComVirgula
    Friend WithEvents txtHoras2N_LR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValor2N_LR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtHoras1N_LR As Pessoal.TextBoxComVirgula
    Friend WithEvents txtValor1N_LR As Pessoal.TextBoxComVirgula
End Class
