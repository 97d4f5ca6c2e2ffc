Partial Module FuncoesDiversas

	''' <summary>
	''' Spelling check of the text typed for a printout; the caller puts the result back into its
	''' text box. No spelling dictionary ships with the program, so the user is told the check is
	''' not available and the text comes back unchanged.
	''' </summary>
	Function mdg_VerificadorOrtografico(ByVal Texto As String) As String

		MsgBox("Verificação ortográfica indisponível: nenhum dicionário ortográfico instalado." & Chr(13) & _
			   "O texto não foi alterado.", MsgBoxStyle.Information, "ATENÇÃO")

		mdg_VerificadorOrtografico = Texto

	End Function

End Module
