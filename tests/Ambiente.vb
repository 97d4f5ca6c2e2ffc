Imports System.Diagnostics

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts from the databases a fresh install has (made from src/BD/*.sql with sqlite3, as
''' the build does) in the folder the program takes as its own, with the default Siscon.ini.
''' </summary>
Module Ambiente

    Public ReadOnly Pasta As String = RaltaZa.My.MyProject.Application.Info.DirectoryPath

    Public Sub Preparar()
        FileClose()
        ' SQLite would mix up a new file with a deleted one still open.
        For Each Aberto In {dbg_Registro, dbg_Sistema, dbg_Tabelas}
            Try
                Aberto?.Close()
            Catch
            End Try
        Next
        For Each Nome In {"conreg.mdb", "siscon.mdb", "tabelas.mdb", "Siscon.ini"}
            File.Delete(Path.Combine(Pasta, Nome))
        Next
        Dim BD As String = Pasta
        Do Until Directory.Exists(Path.Combine(BD, "src", "BD"))
            BD = Path.GetDirectoryName(BD)
        Loop
        For Each Nome In {"CONREG", "SISCON", "TABELAS"}
            Process.Start(New ProcessStartInfo("sqlite3", "-bail """ & Path.Combine(Pasta, Nome.ToLower & ".mdb") & """ "".read '" &
                                               Path.Combine(BD, "src", "BD", Nome & ".sql") & "'""") With {.UseShellExecute = False}).WaitForExit()
        Next
        mdg_CriarSubDiretorioTemporario()
        mdg_CriarSubDiretorioExporta()
        mdg_CriarSubDiretorioCopia()
        mdg_CriarSubDiretorioXML()
        mdg_DeclaraVariaveis()
        mdg_InicializaVariaveis()
        mdg_LerConfiguracaoInicialDefault()
    End Sub

    ''' <summary>The start path of mdg_Iniciar up to the login: Siscon.ini read, databases open.</summary>
    Public Sub Iniciar()
        Preparar()
        Assert.True(mdg_LerConfiguracaoInicial())
        Assert.True(mdg_AbrirBDRegistro())
        Assert.True(mdg_LerTabelaLicenca())
        Assert.True(mdg_LerTabelaMedicos())
        Assert.True(mdg_AbrirBDSistema())
    End Sub

    ''' <summary>
    ''' User and password the timer types once into the login (frm_Acesso) when it shows, while
    ''' Logar is set (AbrirPrograma sets it).
    ''' </summary>
    Public Usuario As String = "SUPERVISOR", Senha As String = "", Logar As Boolean

    ''' <summary>
    ''' Starts the program as a user does: the main window's Load runs mdg_Iniciar, the login is
    ''' answered with Usuario/Senha and the message boxes with Botoes (then their first button).
    ''' </summary>
    Public Sub AbrirPrograma(ParamArray Botoes As String())
        Fechar()
        Preparar()
        Responder(Botoes)
        Logar = True
        Forms.frmMDI_Sistema.Show()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>Closes the main window (and with it the program's forms), as Sair does.</summary>
    Public Sub Fechar()
        If Forms.frmMDI_Sistema.Visible Then
            Responder()
            ' What closing the main window does, but its Application.Exit, which would end the
            ' message loops of the rest of the run.
            mdg_FecharBD()
            For Each Janela As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList()
                Janela.Dispose()
            Next
        End If
    End Sub

    ''' <summary>The texts of the message boxes the program showed since the last Responder.</summary>
    Public Mensagens As New List(Of String)
    Private Respostas As New Queue(Of String)
    Private WithEvents Relogio As Timer

    ''' <summary>
    ''' Answers the next message boxes the program shows, in order, by the caption of the button
    ''' to click ("OK", "Yes", "No"...); each box's text goes to Mensagens. A box with no answer
    ''' left gets Cancel where it has one (the error box's Retry would repeat), else its first button,
    ''' so a test never hangs on one.
    ''' </summary>
    Public Sub Responder(ParamArray Botoes As String())
        Mensagens.Clear()
        Respostas = New Queue(Of String)(Botoes)
        If Relogio Is Nothing Then Relogio = New Timer With {.Interval = 50}
        Relogio.Start()
    End Sub

    Private Sub Relogio_Tick(sender As Object, e As EventArgs) Handles Relogio.Tick
        If Logar AndAlso Forms.frm_Acesso.Visible Then
            Logar = False
            Forms.frm_Acesso.txt_NOMUSU.Text = Usuario
            Forms.frm_Acesso.txt_SENUSU.Text = Senha
            Forms.frm_Acesso.cmd_Entrar.PerformClick()
        End If
        For Each Janela As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList()
            If Janela.GetType().Name <> "MessageBoxForm" OrElse Not Janela.Visible Then Continue For
            ' Mono's message box draws its text, kept in the field msgbox_text.
            Dim Texto = Janela.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Mensagens.Add(Janela.Text & ": " & If(Texto IsNot Nothing, Texto.GetValue(Janela), ""))
            Dim Botao As String = If(Respostas.Count > 0, Respostas.Dequeue(), Nothing)
            Dim Botoes = Todos(Janela).OfType(Of Button)()
            Dim Alvo = If(Botoes.FirstOrDefault(Function(B) B.Text.Replace("&", "") = If(Botao, "Cancel")), Botoes.First())
            Alvo.PerformClick()
        Next
    End Sub

    Private Function Todos(Pai As Control) As IEnumerable(Of Control)
        Return Pai.Controls.Cast(Of Control)().SelectMany(Function(C) {C}.Concat(Todos(C)))
    End Function

    ''' <summary>A click on a button, menu item or (as a user's click does) a picture box.</summary>
    Public Sub Clicar(Botao As Object)
        If TypeOf Botao Is PictureBox Then
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Botao, {EventArgs.Empty})
        Else
            Botao.PerformClick()
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>Clicks Comando and, when the modal window named Janela shows, does Acao on it.</summary>
    Public Sub Dialogo(Janela As String, Acao As Action(Of Object), Comando As Object)
        Vigia = New Timer With {.Interval = 50}
        AddHandler Vigia.Tick, Sub()
                                   Dim J = System.Windows.Forms.Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(X) X.Name = Janela AndAlso X.Visible)
                                   If J Is Nothing Then Return
                                   Vigia.Stop()
                                   Acao(J)
                               End Sub
        Vigia.Start()
        Clicar(Comando)
        Vigia.Stop()
    End Sub
    Private Vigia As Timer

    ''' <summary>Lets the program's events run until Condicao holds (at most two seconds).</summary>
    Public Sub Esperar(Condicao As Func(Of Boolean))
        Dim Fim = Date.Now.AddSeconds(2)
        Do Until Condicao() OrElse Date.Now > Fim
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Picks, in frm_Localizar, the first listed record whose line holds Texto.</summary>
    Public Sub Localizar(Texto As String, Comando As Object)
        Dialogo("frm_Localizar",
                Sub(L)
                    For I As Integer = 0 To L.lst_Procura.Items.Count - 1
                        If L.lst_Procura.Items(I).ToString().Contains(Texto) Then L.lst_Procura.SelectedIndex = I : Exit For
                    Next
                    L.cmd_Exibir.PerformClick()
                End Sub, Comando)
    End Sub

    ''' <summary>The rows of a query, each as its fields joined by "|" (a NULL as ""), read through a new
    ''' connection to the file, as a restarted program reads them.</summary>
    Public Function Linhas(Sql As String, Optional Banco As String = "siscon.mdb") As List(Of String)
        Dim Db = New DAO.DBEngine().OpenDatabase(Path.Combine(Pasta, Banco))
        Dim Rs = Db.OpenRecordset(Sql)
        Dim Lista As New List(Of String)
        Do Until Rs.EOF
            Lista.Add(String.Join("|", Enumerable.Range(0, Rs.Fields.Count).Select(Function(I) CStr(If(IsDBNull(Rs.Fields(I).Value), "", Rs.Fields(I).Value)))))
            Rs.MoveNext()
        Loop
        Db.Close()
        Return Lista
    End Function

    ''' <summary>Chooses, in frm_Fotografia, the picture from the test camera.</summary>
    ''' <summary>
    ''' The text of each page of the last document printed, each run of white space (the line breaks
    ''' and the spaces that justify a line) taken as one space: where a paragraph wraps depends on the
    ''' fonts the machine has.
    ''' </summary>
    Public Function Impressos() As String()
        Return printer.Textos.Select(Function(T) Text.RegularExpressions.Regex.Replace(T, "\s+", " ")).ToArray()
    End Function

    Public Sub Fotografar(J As frm_Fotografia)
        Esperar(Function() J.PictureBox.Image IsNot Nothing)
        J.cmd_Fotografar.PerformClick()
        J.cmd_Seleciona.PerformClick()
    End Sub

    ''' <summary>Chooses, in frm_Fotografia, a file of the folder it lists.</summary>
    Public Sub Escolher(J As frm_Fotografia, Arquivo As String)
        J.FileList.SelectedItem = Arquivo
        J.cmd_Seleciona.PerformClick()
    End Sub

    ''' <summary>A JPEG of the given size in the folder frm_Fotografia opens on.</summary>
    Public Sub Retrato(Nome As String, Largura As Integer, Altura As Integer)
        Using Arquivo As New Drawing.Bitmap(Largura, Altura)
            Arquivo.Save(Path.Combine(If(Directory.Exists(vag_PATHFI), vag_PATHFI, vag_PATHDB), Nome), Drawing.Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

End Module
