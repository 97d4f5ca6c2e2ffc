''' <summary>
''' Four-operation calculator of Utilitários/Calculadora and its toolbar button. As on a pocket
''' calculator, an operation key applies the pending operation to the result so far and the
''' number on the display.
''' </summary>
Friend Class frm_Calculadora
	Inherits System.Windows.Forms.Form

	Private vl_Acumulado As Double      ' result so far
	Private vl_Operacao As String       ' pending operation, "" when none
	Private vl_NovoNumero As Boolean    ' the next digit starts a new number

	Private Sub frm_Calculadora_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		mdg_CentralizaFormulario(Me, 0)
		' The decimal key follows the regional settings, so CDbl and CStr read and write the
		' display.
		cmd_Virgula.Text = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
		Limpa()
		' mdg_LerFormulario closes the form after Show when vag_SITFRM is False.
		vag_SITFRM = True
	End Sub

	Private Sub cmd_Digito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_0.Click, cmd_1.Click, cmd_2.Click, cmd_3.Click, cmd_4.Click, cmd_5.Click, cmd_6.Click, cmd_7.Click, cmd_8.Click, cmd_9.Click
		If vl_NovoNumero Or txt_Visor.Text = "0" Then
			txt_Visor.Text = ""
			vl_NovoNumero = False
		End If
		txt_Visor.Text = txt_Visor.Text & CType(sender, Button).Text
	End Sub

	Private Sub cmd_Virgula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Virgula.Click
		If vl_NovoNumero Then
			txt_Visor.Text = "0"
			vl_NovoNumero = False
		End If
		If InStr(txt_Visor.Text, cmd_Virgula.Text) = 0 Then txt_Visor.Text = txt_Visor.Text & cmd_Virgula.Text
	End Sub

	Private Sub cmd_Operacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Soma.Click, cmd_Subtrai.Click, cmd_Multiplica.Click, cmd_Divide.Click, cmd_Igual.Click
		Dim Valor As Double

		' Two operation keys in a row only change the pending operation.
		If Not vl_NovoNumero Then
			Valor = CDbl(txt_Visor.Text)
			Select Case vl_Operacao
				Case "+"
					vl_Acumulado = vl_Acumulado + Valor
				Case "-"
					vl_Acumulado = vl_Acumulado - Valor
				Case "*"
					vl_Acumulado = vl_Acumulado * Valor
				Case "/"
					If Valor = 0 Then
						MsgBox("Divisão por zero !", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATENÇÃO")
						Limpa()
						Exit Sub
					End If
					vl_Acumulado = vl_Acumulado / Valor
				Case Else
					vl_Acumulado = Valor
			End Select
			txt_Visor.Text = CStr(vl_Acumulado)
			vl_NovoNumero = True
		End If

		vl_Operacao = IIf(sender Is cmd_Igual, "", CType(sender, Button).Text)
	End Sub

	Private Sub cmd_Limpa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Limpa.Click
		Limpa()
	End Sub

	Private Sub Limpa()
		vl_Acumulado = 0
		vl_Operacao = ""
		vl_NovoNumero = True
		txt_Visor.Text = "0"
	End Sub

End Class
