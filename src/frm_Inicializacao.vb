Option Explicit On

Imports RaltaZa.FuncoesDiversas

Friend Class frm_Inicializacao

    Private Sub frm_Inicializacao_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'DEFINITOR DE POSIÇÃO DO FORMULÁRIO
        '-1 Fixo
        '0 Sem posição definida
        '1 Posição Automática Central Horizontal e Vertical
        '2 Posição Automática Central Horizontal e superior
        Dim lo_Frm As Form
        lo_Frm = Me
        ' StartPosition is Manual, so this call alone positions the window.
        mdg_CentralizaFormulario(lo_Frm, 1)

        ' These texts replace the designer's placeholders at load, so change the shown text here.
        lbl_DescricaoSistema.Text = "Sistema para Consultórios e Clínicas Médicas"
        lbl_Versao.Text = ("Versão 2021")
        lbl_Copyright.Text = ("Copyright 1995-2021")
        lbl_Autor.Text = ("Nornerel Dorlador de Syvadex")

    End Sub

    Private Sub frm_Inicializacao_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim li_Tempo As Short
        ' Short caps the bound at 32767; a higher limit would overflow.
        For li_Tempo = 1 To 500
        Next li_Tempo
    End Sub

End Class
