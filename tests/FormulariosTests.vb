''' <summary>Every form of the program opens and closes.</summary>
<Collection("Programa")>
Public Class FormulariosTests

    ''' <summary>
    ''' Opens the default instance of every form of the program after the start, with the databases
    ''' a fresh install has, and closes it. A form that throws (its resources, controls or Load) or
    ''' shows the program's error box is named. Forms that open only from another form are opened
    ''' as that form opens them.
    ''' </summary>
    <Fact>
    Public Sub Formularios_TodosAbremEFecham()
        AbrirPrograma()
        Dim Falhas As New List(Of String), Atual As String = ""
        Dim Erro As Threading.ThreadExceptionEventHandler = Sub(S, E) Falhas.Add(Atual & ": " & E.Exception.Message)
        ' A guide belongs to a history of a patient with a health plan (1 is in a fresh install).
        dbg_Sistema.Execute("insert into Pacientes (NUMPAC, NOMPAC, MEDICO) values (1, 'Paciente', 1)")
        dbg_Sistema.Execute("insert into Historicos (NUMPAC, NUMCON, DATHIS, TI1PRO) values (1, 1, #2024-05-10#, 1)")
        vag_HistoricoGuia = 1
        vag_ArquivoLoteCompleto = Path.Combine(Pasta, "RaltaZa.exe.config")
        ' Forms that open only from another form: that form and its function that opens them.
        Dim PeloChamador As New Dictionary(Of String, String()) From {
            {"frm_CadConsultas", {"frm_AgendaConsultas", "EditarIncluirCadastro"}},
            {"frm_CadCompromissos", {"frm_AgendaCompromissos", "EditarIncluirCadastro"}},
            {"frm_CadRecados", {"frm_AgendaRecados", "EditarIncluirCadastro"}},
            {"frm_CadEspera", {"frm_AgendaEspera", "EditarIncluirCadastro"}},
            {"frm_CadAgSecretaria", {"frm_AgendaSecretaria", "EditarIncluirCadastro"}},
            {"frm_Localizar", {"frm_Pacientes", "EditarLocalizarCadastro"}},
            {"frm_ResultadoLevantamento", {"frm_LevEstatisticos", "cmd_Processar"}}}
        ' The search dialog is modal: it closes once shown.
        Dim Modal As String = ""
        Dim Fecha As EventHandler = Sub(S, E)
                                        Modal = CType(S, Form).Name
                                        CType(S, Form).BeginInvoke(New Action(AddressOf CType(S, Form).Close))
                                    End Sub
        AddHandler Forms.frm_Localizar.Shown, Fecha
        AddHandler System.Windows.Forms.Application.ThreadException, Erro
        Dim Programa = GetType(frmMDI_Sistema).Assembly
        For Each Tipo In Programa.GetTypes().Where(Function(T) T.IsSubclassOf(GetType(Form)) AndAlso T IsNot GetType(frmMDI_Sistema)).OrderBy(Function(T) T.Name)
            Atual = Tipo.Name
            ' "No" to the questions on closing (save? print?), "Cancel" to the error box's retry.
            Responder(Enumerable.Range(0, 40).Select(Function(I) If(I Mod 2 = 0, "No", "Cancel")).ToArray())
            Try
                Dim Chamador As String() = If(PeloChamador.ContainsKey(Tipo.Name), PeloChamador(Tipo.Name), {Tipo.Name})
                Dim Janela As Form = GetType(RaltaZa.My.MyProject.MyForms).GetProperty(Chamador(0)).GetValue(Forms)
                Janela.Show()
                If Chamador.Length > 1 AndAlso Chamador(1).StartsWith("cmd_") Then
                    CType(CallByName(Janela, Chamador(1), CallType.Get), Button).PerformClick()
                ElseIf Chamador.Length > 1 Then
                    CallByName(Janela, Chamador(1), CallType.Method)
                End If
                System.Windows.Forms.Application.DoEvents()
                If Modal <> Tipo.Name AndAlso Not System.Windows.Forms.Application.OpenForms.Cast(Of Form).Any(Function(F) F.GetType() Is Tipo) Then
                    Falhas.Add(Tipo.Name & ": did not open")
                End If
                For Vez = 1 To 3
                    For Each Aberta In System.Windows.Forms.Application.OpenForms.Cast(Of Form).Where(Function(F) F IsNot Forms.frmMDI_Sistema).ToList()
                        Aberta.Close()
                    Next
                    System.Windows.Forms.Application.DoEvents()
                Next
                If System.Windows.Forms.Application.OpenForms.Count > 1 Then Falhas.Add(Tipo.Name & ": did not close")
            Catch Ex As Exception
                Falhas.Add(Tipo.Name & ": " & If(Ex.InnerException, Ex).Message)
            End Try
            Falhas.AddRange(Mensagens.Where(Function(M) M.StartsWith("Atenção ocorreu um erro")).Select(Function(M) Tipo.Name & ": " & M))
        Next
        RemoveHandler System.Windows.Forms.Application.ThreadException, Erro
        RemoveHandler Forms.frm_Localizar.Shown, Fecha
        Assert.True(Falhas.Count = 0, String.Join(vbLf, Falhas))
    End Sub

End Class
