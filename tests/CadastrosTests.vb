Imports System.Drawing

''' <summary>Arquivos: patients, images, the tables, import and export, through their forms.</summary>
<Collection("Programa")>
Public Class CadastrosTests
    Implements IDisposable

    ''' <summary>
    ''' The main window's default instance, through which the tests reach the menus and toolbar
    ''' buttons (found by name with CallByName in Manter and Importar).
    ''' </summary>
    Private Shared ReadOnly Property Barra As frmMDI_Sistema
        Get
            Return Forms.frmMDI_Sistema
        End Get
    End Property

    ''' <summary>Closes the program and starts it again through its main window and login, on the files
    ''' as they are (Limpo: on fresh files, as AbrirPrograma does).</summary>
    Private Shared Sub Reiniciar(Optional Limpo As Boolean = False)
        ' With Limpo the restart is AbrirPrograma's, on fresh files. Otherwise the files are left
        ' as the previous steps wrote them, which is what lets Manter check that its changes
        ' reached the database.
        If Limpo Then AbrirPrograma() : Return
        Fechar()
        Responder()
        ' Logar is set before the main window is shown, so its startup goes through the login.
        Logar = True
        Forms.frmMDI_Sistema.Show()
        ' Lets the window's pending load and show messages run before the test clicks its menus.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>Each test starts with fresh dialogs, whatever a test before left on their default
    ''' instances (handlers, state).</summary>
    Public Sub New()
        ' Clearing the default instances means the next use of each of these dialogs builds a new
        ' form, so no handler or field set by an earlier test is still attached.
        Forms.frm_Localizar = Nothing : Forms.frm_Fotografia = Nothing
        Forms.frm_ImportaTabelas = Nothing : Forms.frm_VisualizaImagens = Nothing
    End Sub

    ''' <summary>Each test leaves the program closed for the next one, here or in another class.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Fechar runs after every test, passed or failed, so the next test never finds the program
        ' open.
        Fechar()
    End Sub

    ''' <summary>First, last, previous and next through the form's own buttons and through the
    ''' toolbar: Campo shows Primeiro, Penultimo or Ultimo of the form's order.</summary>
    Private Shared Sub Navegar(F As Object, Campo As Control, Primeiro As String, Penultimo As String, Ultimo As String)
        ' Each form button is paired with its toolbar twin, so both paths are checked on the same
        ' positions. The expected value follows from the step before: from Ultimo, Anterior gives
        ' Penultimo, and Proximo goes back to Ultimo. Trim allows for fields padded to their
        ' width.
        Clicar(F.cmd_Primeiro) : Assert.Equal(Primeiro, Campo.Text.Trim())
        Clicar(Barra.ToolStripButtonUltimo) : Assert.Equal(Ultimo, Campo.Text.Trim())
        Clicar(Barra.ToolStripButtonAnterior) : Assert.Equal(Penultimo, Campo.Text.Trim())
        Clicar(F.cmd_Proximo) : Assert.Equal(Ultimo, Campo.Text.Trim())
        Clicar(Barra.ToolStripButtonPrimeiro) : Assert.Equal(Primeiro, Campo.Text.Trim())
        Clicar(F.cmd_Ultimo) : Assert.Equal(Ultimo, Campo.Text.Trim())
        Clicar(F.cmd_Anterior) : Assert.Equal(Penultimo, Campo.Text.Trim())
        ' The last step goes forward from Penultimo, so the walk ends on Ultimo.
        Clicar(Barra.ToolStripButtonProximo) : Assert.Equal(Ultimo, Campo.Text.Trim())
    End Sub

    ''' <summary>
    ''' A maintenance form through its buttons, the toolbar and the Editar menu: record 1 included,
    ''' record 2 included, record 1 typed again and refused with the form's message Repetido (the
    ''' inclusion stays pending until Cancelar, which shows record 2 again), navigation (Primeiro: a
    ''' record the table had), record 1 found and changed by Mudar, record 2 found and deleted, and
    ''' the program started again on record 1 (Reaberto: the record it opens on). Confirmations are answered Yes. Returns the form.
    ''' </summary>
    Private Shared Function Manter(Menu As String, Nome As String, Campo As String, Preencher As Action(Of Object, Integer),
                                   Mudar As Action(Of Object), Repetido As String, Optional Primeiro As String = Nothing,
                                   Optional Reaberto As String = Nothing) As Object
        ' The menu item is fetched by its name as a property of the main window, so one helper
        ' serves every maintenance table.
        Clicar(CallByName(Barra, Menu, CallType.Get))
        ' The form is read after the menu click, so F is the instance the menu showed. It is
        ' late-bound (Object), so cmd_Incluir, operacao and the other members are resolved on
        ' whatever form this is.
        Dim F As Object = CallByName(Forms, Nome, CallType.Get)
        ' Find with True searches nested containers too. The (0) throws if the form has no control
        ' named Campo.
        Dim C As Control = F.Controls.Find(Campo, True)(0)
        ' Record 1 goes in through the form's own buttons. A keeps the key field as shown after
        ' the save.
        Clicar(F.cmd_Incluir) : Preencher(F, 1) : Clicar(F.cmd_Salvar)
        Dim A As String = C.Text
        ' Record 2 goes in through the toolbar's Novo and Salva.
        Clicar(Barra.ToolStripButtonNovo) : Preencher(F, 2) : Clicar(Barra.ToolStripButtonSalva)
        Dim B As String = C.Text
        ' The two shown values must differ, or the navigation and search checks below could not
        ' tell the records apart.
        Assert.NotEqual(A, B)
        ' Cleared just before the repeated inclusion, so the refusal checked next is the only new
        ' message.
        Responder()
        Clicar(F.cmd_Incluir) : Preencher(F, 1) : Clicar(F.cmd_Salvar)
        ' The form's message reaches Mensagens with the "ATENÇÃO: " prefix.
        Assert.Contains("ATENÇÃO: " & Repetido, Mensagens)
        ' A refused save leaves the inclusion pending instead of dropping it.
        Assert.Equal("inclusão", F.operacao)
        ' Cancelar from the toolbar ends the pending inclusion, and the form shows record 2 again,
        ' the last one shown before it.
        Clicar(Barra.ToolStripButtonCancela)
        Assert.Equal("", F.operacao)
        Assert.Equal(B, C.Text)
        ' Record 1 is the penultimate and record 2 the last. Tables that come with a record of
        ' their own pass it as Primeiro. For example, Especialidades walks GERAL, CARDIOLOGIA,
        ' PEDIATRIA.
        Navegar(F, C, If(Primeiro, A), A, B)
        ' Record 1 is found through the toolbar's Localiza and, below, record 2 through the form's
        ' own button, so both search paths run.
        Localizar(A, Barra.ToolStripButtonLocaliza)
        Assert.Equal(A, C.Text)
        ' The change is saved through the Editar menu, a third path next to the form button and
        ' the toolbar.
        Clicar(F.cmd_Modificar) : Mudar(F) : Clicar(Barra.mnu_EdiSal)
        Assert.Equal("", F.operacao)
        Localizar(B, F.cmd_Localizar)
        Assert.Equal(B, C.Text)
        Clicar(F.cmd_Excluir)
        ' Restarts on the same files, so what the reopened form shows comes from the database.
        Reiniciar()
        Clicar(CallByName(Barra, Menu, CallType.Get))
        F = CallByName(Forms, Nome, CallType.Get)
        ' Reaberto covers forms that reopen on another record than record 1.
        Assert.Equal(If(Reaberto, A), F.Controls.Find(Campo, True)(0).Text)
        Return F
    End Function

    ''' <summary>The model texts (title, specialty, text), through Manter.</summary>
    <Theory>
    <InlineData("mnu_ArqTabDie", "frm_Dietas", "Dietas", "DIE", "Dieta (No: 1) já cadastrada com este nome !")>
    <InlineData("mnu_ArqTabOri", "frm_Orientacoes", "Orientacoes", "ORI", "Orientação (No: 1) já cadastrada com este nome !")>
    <InlineData("mnu_ArqTabLau", "frm_Laudos", "Laudos", "LAU", "Laudo (No: 1) já cadastrado com este título !")>
    <InlineData("mnu_ArqTabAna", "frm_Anamneses", "Anamneses", "ANA", "Anamnese (No: 1) já cadastrada com este nome !")>
    <InlineData("mnu_ArqTabAno", "frm_Anotacoes", "Anotacoes", "ANO", "Anotação (No: 1) já cadastrada com este nome !")>
    Public Sub Modelos_Mantem(Menu As String, Nome As String, Tabela As String, S As String, Repetido As String)
        ' Fresh files, so each table row asserted at the end comes only from this run.
        Reiniciar(True)
        ' Control and column names are built from the three-letter suffix. For example, S = "DIE"
        ' gives txt_TITDIE, txt_TEXDIE and the columns NUMDIE, TITDIE, TEXDIE.
        Manter(Menu, Nome, "txt_TIT" & S,
               Sub(F, N)
                   ' Index 0 is never used: N is 1 or 2, picking ALFA or BETA.
                   F.Controls.Find("txt_TIT" & S, True)(0).Text = {"", "ALFA", "BETA"}(N)
                   F.Controls.Find("txt_TEX" & S, True)(0).Text = "Texto do modelo."
               End Sub,
               Sub(F) F.Controls.Find("txt_TEX" & S, True)(0).Text = "Texto modificado.", Repetido).Close()
        ' After the deletion only record 1 is left, numbered 1 and carrying the text Mudar typed.
        Assert.Equal({"1|ALFA|Texto modificado."}, Linhas("select NUM" & S & ", TIT" & S & ", TEX" & S & " from " & Tabela))
    End Sub

    <Fact>
    Public Sub Especialidades_Mantem()
        Reiniciar(True)
        Manter("mnu_ArqTabEsp", "frm_Especialidades", "txt_NOMESP",
               Sub(F, N)
                       F.txt_NOMESP.Text = {"", "CARDIOLOGIA", "PEDIATRIA"}(N)
                       ' Record 1 gets 225111 and record 2 gets 225112, and Mudar then sets record
                       ' 1 to 225120.
                       F.txt_CBOESP.Text = "22511" & N
               End Sub,
               Sub(F) F.txt_CBOESP.Text = "225120", "Especialidade (No. 1) já cadastrada com este nome !", "GERAL").Close()
        ' Row 0, GERAL with an empty CBO, comes with the fresh files, which is why GERAL is passed
        ' as Primeiro.
        Assert.Equal({"0|GERAL|", "1|CARDIOLOGIA|225120"}, Linhas("select NUMESP, NOMESP, CBOESP from Especialidades"))
    End Sub

    <Fact>
    Public Sub Diagnosticos_Mantem()
        Reiniciar(True)
        Manter("mnu_ArqTabDia", "frm_Diagnosticos", "txt_NOMDIA",
               Sub(F, N)
                       ' Both records differ in CID. Mudar's code "A" is stored appended to the
                       ' CID, giving J00A in the final row.
                       F.txt_CIDDIA.Text = {"", "J00", "J02"}(N)
                       F.txt_NOMDIA.Text = {"", "NASOFARINGITE", "FARINGITE"}(N)
               End Sub,
               Sub(F) F.txt_CODDIA.Text = "A", "Diagnóstico (NASOFARINGITE) já cadastrada com este CID !").Close()
        Assert.Equal({"J00A|NASOFARINGITE|0"}, Linhas("select CIDDIA, NOMDIA, ESPECI from Diagnosticos"))
    End Sub

    <Fact>
    Public Sub TratClinicos_Mantem()
        Reiniciar(True)
        Manter("mnu_ArqTabCli", "frm_TratClinicos", "txt_NOMCLI",
               Sub(F, N)
                       F.txt_AMBCLI.Text = {"", "10101012", "10101020"}(N)
                       F.txt_NOMCLI.Text = {"", "CONSULTA", "VISITA"}(N)
                       F.txt_QCHCLI.Text = "100"
                       F.txt_AUXCLI.Text = "0"
                       F.txt_PORCLI.Text = "0"
               End Sub,
               Sub(F) F.txt_QCHCLI.Text = "120", "Tratamento Clínico (CONSULTA) já cadastrada com este código !").Close()
        ' The stored procedure code ends in "*" after the save, as the imported rows also do.
        Assert.Equal({"10101012*|CONSULTA|120"}, Linhas("select AMBCLI, NOMCLI, QCHCLI from TratClinicos"))
    End Sub

    <Fact>
    Public Sub TratCirurgicos_Mantem()
        Reiniciar(True)
        Manter("mnu_ArqTabCir", "frm_TratCirurgicos", "txt_NOMCIR",
               Sub(F, N)
                       F.txt_AMBCIR.Text = {"", "30101010", "30101020"}(N)
                       F.txt_NOMCIR.Text = {"", "SUTURA", "BIOPSIA"}(N)
                       F.txt_QCHCIR.Text = "200"
                       F.txt_AUXCIR.Text = "1"
                       F.txt_PORCIR.Text = "2"
               End Sub,
               Sub(F) F.txt_QCHCIR.Text = "250", "Tratamento Cirúrgico (SUTURA) já cadastrada com este código !").Close()
        Assert.Equal({"30101010*|SUTURA|250"}, Linhas("select AMBCIR, NOMCIR, QCHCIR from TratCirurgicos"))
    End Sub

    <Fact>
    Public Sub Exames_Mantem()
        Reiniciar(True)
        Manter("mnu_ArqTabExa", "frm_Exames", "txt_NOMEXA",
               Sub(F, N)
                       F.txt_AMBEXA.Text = {"", "40301010", "40301020"}(N)
                       F.txt_NOMEXA.Text = {"", "HEMOGRAMA", "GLICEMIA"}(N)
                       F.txt_QCHEXA.Text = "30"
               End Sub,
               Sub(F) F.txt_ORIEXA.Text = "Jejum de 8 horas.", "Exame (HEMOGRAMA) já cadastrada com este código !").Close()
        Assert.Equal({"40301010*|HEMOGRAMA|Jejum de 8 horas."}, Linhas("select AMBEXA, NOMEXA, ORIEXA from Exames"))
    End Sub

    <Fact>
    Public Sub Remedios_Mantem()
        Reiniciar(True)
        Manter("mnu_ArqTabRem", "frm_Remedios", "txt_NOCREM",
               Sub(F, N)
                       F.txt_NOCREM.Text = {"", "NOVALGINA", "TYLENOL"}(N)
                       F.txt_NOQREM.Text = {"", "DIPIRONA", "PARACETAMOL"}(N)
                       F.txt_APRREM.Text = "500 MG"
               End Sub,
               Sub(F) F.txt_POSREM.Text = "1 COMPRIMIDO DE 6/6 HORAS", "Remédio (No. 1) já cadastrado com este nome !").Close()
        Assert.Equal({"NOVALGINA|DIPIRONA|1 COMPRIMIDO DE 6/6 HORAS"}, Linhas("select NOCREM, NOQREM, POSREM from Remedios"))
    End Sub

    <Fact>
    Public Sub Convenios_Mantem()
        Reiniciar(True)
        Manter("mnu_ArqTabCon", "frm_Convenios", "txt_SIGCON",
               Sub(F, N)
                   F.txt_SIGCON.Text = {"", "UNIMED", "AMIL"}(N)
                   F.txt_NOMCON.Text = {"", "UNIMED PAULISTA", "AMIL SAUDE"}(N)
                   F.txt_PLACON.Text = "OURO"
               End Sub,
               Sub(F) F.txt_VCOCON.Text = "80", "Convênio (No. 2 / Med. 0) já cadastrado com esta sigla e plano !", "PARTICULAR").Close()
        ' The fresh files already hold plans 0 and 1, so the included plan got number 2, which is
        ' the number the refusal message names. Mudar set its VCOCON to 80.
        Assert.Equal({"0|0", "1|0", "2|80"}, Linhas("select NUMCON, VCOCON from Convenios"))
        Assert.Equal({"UNIMED|UNIMED PAULISTA|OURO"}, Linhas("select SIGCON, NOMCON, PLACON from Convenios where NUMCON = 2"))
    End Sub

    ''' <summary>The .eml files the Outlook stand-in writes from here on, in a folder of this test run.</summary>
    Private Shared Function Correio() As String
        ' The process id keeps runs apart. The folder is deleted first, so the only .eml files
        ' found are written after this call.
        Dim Pasta As String = Path.Combine(Path.GetTempPath(), "raltaza-mail-" & Process.GetCurrentProcess().Id)
        If Directory.Exists(Pasta) Then Directory.Delete(Pasta, True)
        ' The environment variable points the program's mail writing at this folder.
        Environment.SetEnvironmentVariable("RALTAZA_CORREIO", Pasta)
        Return Pasta
    End Function

    <Fact>
    Public Sub Indicacoes_MantemEEnviaEmail()
        Reiniciar(True)
        Dim I = Manter("mnu_ArqTabInd", "frm_Indicacoes", "txt_NOMIND",
               Sub(F, N)
                   F.txt_NOMIND.Text = {"", "DR JOSE", "DRA ANA"}(N)
                   F.txt_EMAIND.Text = "jose@example.com"
               End Sub,
               Sub(F) F.txt_ESPIND.Text = "CARDIOLOGIA", "Indicação (No. 1 / Med. 0) já cadastrada com este nome !")
        ' Called after Manter, so the folder holds only the mail from cmd_Email.
        Dim Pasta = Correio()
        ' Answers the message box shown once the mail is written.
        Responder("OK")
        Clicar(I.cmd_Email)
        I.Close()
        Assert.Equal({"1|DR JOSE|CARDIOLOGIA|jose@example.com"}, Linhas("select NUMIND, NOMIND, ESPIND, EMAIND from Indicacoes"))
        ' Single also asserts that exactly one mail was written.
        Dim Eml = File.ReadAllText(Directory.GetFiles(Pasta, "*.eml").Single())
        Assert.Contains("To: jose@example.com", Eml)
        ' Split on blank lines, part 0 is the message headers, part 1 the body part's headers and
        ' part 2 its Base64 text. Base64 never contains "-", so cutting at the first "-" drops the
        ' boundary line that follows. The text is then decoded as UTF-8.
        Assert.Contains("Prezado(a) DR JOSE,", System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(Eml.Split({vbCrLf & vbCrLf}, StringSplitOptions.None)(2).Split("-"c)(0))))
        Directory.Delete(Pasta, True)
    End Sub

    <Fact>
    Public Sub Pacientes_MantemComFotoEEmail()
        Reiniciar(True)
        ' A referral must exist so that index 1 of cbo_NUMIND can be selected.
        dbg_Sistema.Execute("insert into Indicacoes (NUMIND, MEDICO, NOMIND) values (1, 0, 'DR JOSE')")
        Dim P = Manter("mnu_ArqPac", "frm_Pacientes", "txt_NOMPAC",
               Sub(F, N)
                   F.txt_NOMPAC.Text = {"", "MARIA DA SILVA", "JOAO SOUZA"}(N)
                   F.cbo_MEDPAC.SelectedIndex = 1
                   ' The plan is picked by its text, whatever its position in the list.
                   F.cbo_NUMCON.SelectedIndex = Enumerable.Range(0, F.cbo_NUMCON.Items.Count).First(Function(I) F.cbo_NUMCON.Items(I).ToString() = "PARTICULAR")
                   F.cbo_NUMIND.SelectedIndex = 1
                   F.txt_CEPPAC.Text = "01310100"
                   ' cmd_CEP fills the address from the postal code. The stored CEP is written
                   ' with a hyphen, 01310-100.
                   Clicar(F.cmd_CEP)
                   F.txt_EMAPAC.Text = "maria@example.com"
               End Sub,
               Sub(F) F.txt_TE1PAC.Text = "1155550101", "Paciente 1 (Médico: MEDICO) já cadastrado com este nome !", Reaberto:="JOAO SOUZA")
        ' Both rows are expected, the second with TIPMOD 2 and no phone, since Mudar only gave
        ' record 1 a phone.
        Assert.Equal({"1|MARIA DA SILVA|1|0|1|Avenida Paulista|01310-100|1155550101|0", "2|JOAO SOUZA|1|0|1|Avenida Paulista|01310-100||2"},
                     Linhas("select NUMPAC, NOMPAC, MEDICO, NUMCON, NUMIND, ENDPAC, CEPPAC, TE1PAC, TIPMOD from Pacientes"))
        ' The photo from the camera stand-in, then from a file; each shown again from its file
        ' after moving to the other patient and back.
        Dim Foto As String = (vag_PATHFO & "/F000001.fot").Replace("\", "/")
        ' The image file is 64 by 48, a size that cannot be mistaken for the camera's 320 by 240.
        Retrato("retrato.jpg", 64, 48)
        ' The photos go to the first patient, NUMPAC 1, whose file is F000001.fot.
        Clicar(P.cmd_Primeiro)
        ' A camera frame that a newer one replaced is released, but not the one taken as the photo.
        Dim Camera = Sub(J As frm_Fotografia)
                         ' The window's first frame arrives asynchronously, so Fotografar waits
                         ' for it.
                         Esperar(Function() J.PictureBox.Image IsNot Nothing)
                         J.cmd_Fotografar.PerformClick()
                         Dim Quadro As Image = J.PictureBox.Image
                         ' Waits for two newer frames. By then Outro has been replaced, and a
                         ' disposed Image throws ArgumentException when its Width is read, while
                         ' the taken photo keeps its 320 by 240 size.
                         Esperar(Function() J.PictureBox.Image IsNot Quadro)
                         Dim Outro As Image = J.PictureBox.Image
                         Esperar(Function() J.PictureBox.Image IsNot Outro)
                         Assert.Throws(Of ArgumentException)(Function() Outro.Width)
                         Assert.Equal(New Size(320, 240), J.img_Foto.Image.Size)
                         J.cmd_Seleciona.PerformClick()
                     End Sub
        ' A file chosen over the patient's photo is still the one taken when the window is activated again.
        Dim Arquivo = Sub(J As frm_Fotografia)
                          ' The file is selected before the window is activated again. Seleciona
                          ' must still take this file, not the patient's current photo.
                          J.FileList.SelectedItem = "retrato.jpg"
                          ' The window gets the focus back (its Activated event), as when the viewer above it closes.
                          GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(J, {EventArgs.Empty})
                          J.cmd_Seleciona.PerformClick()
                      End Sub
        ' Each choice is saved, then the form moves to the second patient, who has no photo, and
        ' back. This shows the photo is reloaded from its file each time.
        For Each Escolha In {Camera, Arquivo}
            Clicar(P.cmd_Modificar)
            Dialogo("frm_Fotografia", Escolha, P.cmd_ImgFotografia)
            Clicar(P.cmd_Salvar)
            Clicar(P.cmd_Proximo)
            Assert.Null(P.img_FOTPAC.Image)
            Clicar(P.cmd_Anterior)
            ' The photo loads asynchronously, so the size is awaited before the assertion.
            Esperar(Function() P.img_FOTPAC.Image IsNot Nothing AndAlso P.img_FOTPAC.Image.Size = Image.FromFile(Foto).Size)
            Assert.Equal(Image.FromFile(Foto).Size, P.img_FOTPAC.Image.Size)
        Next
        ' The file choice ran last, so the patient's file now holds the 64 by 48 image.
        Assert.Equal(New Size(64, 48), Image.FromFile(Foto).Size)
        ' The patient's e-mail.
        Dim Pasta = Correio()
        ' Answers the message shown after the patient's mail is written.
        Responder("OK")
        Clicar(P.cmd_Email)
        Assert.Contains("To: maria@example.com", File.ReadAllText(Directory.GetFiles(Pasta, "*.eml").Single()))
        Directory.Delete(Pasta, True)
        P.Close()
    End Sub

    <Fact>
    Public Sub ImagensDiversas_IncluiVeImprimeERemove()
        Reiniciar(True)
        ' The image folder is emptied, so the file checks below see only this test's files.
        Array.ForEach(Directory.GetFiles(vag_PATHIM.Replace("\", "/")), AddressOf File.Delete)
        Retrato("exame.jpg", 200, 100)
        Dim I = Manter("mnu_ArqImg", "frm_ImagensDiversas", "txt_TITIMG",
               Sub(F, N)
                   F.txt_TITIMG.Text = {"", "RAIO X", "TOMOGRAFIA"}(N)
                   ' Record 1's image comes from a file and record 2's from the camera, so both
                   ' paths store an image.
                   If N = 1 Then Dialogo("frm_Fotografia", Sub(J) Escolher(J, "exame.jpg"), F.cmd_Imagem)
                   If N = 2 Then Dialogo("frm_Fotografia", Sub(J) Fotografar(J), F.cmd_Imagem)
               End Sub,
               Sub(F) F.txt_COMIMG.Text = "Torax PA", "Imagem (No. 1) já cadastrada com este título !")
        Dim Imagens As String = vag_PATHIM.Replace("\", "/")
        Assert.Equal({"1|RAIO X|Torax PA"}, Linhas("select NUMIMG, TITIMG, COMIMG from ImagensDiversas"))
        ' Image files are named D plus the record number in six digits. Record 2's file is gone
        ' along with its record.
        Assert.True(File.Exists(Imagens & "/D000001.ima"))
        Assert.False(File.Exists(Imagens & "/D000002.ima"))
        ' Viewed at its size and printed from the viewer.
        Dim Impressora = Path.Combine(Path.GetTempPath(), "raltaza-prn-" & Process.GetCurrentProcess().Id)
        If Directory.Exists(Impressora) Then Directory.Delete(Impressora, True)
        ' Printed pages are written as .png files into this folder.
        Environment.SetEnvironmentVariable("RALTAZA_IMPRESSORA", Impressora)
        ' The main window is given a desktop's size, so the viewer has room to show the 200 by 100
        ' image at its own size.
        Barra.Size = New Size(1280, 1000)   ' the main window maximized, as it starts on a desktop
        Dialogo("frm_VisualizaImagens",
                Sub(V As frm_VisualizaImagens)
                    Assert.Equal(New Size(200, 100), V.img_Imagem.Image.Size)
                    ' Both the image and the box holding it must keep the file's size, which means
                    ' no scaling.
                    Assert.Equal(New Size(200, 100), V.img_Imagem.Size)
                    V.mnu_imprimir.PerformClick()
                    V.mnu_fechar.PerformClick()
                End Sub, I.img_IMAGEM)
        ' One print from the viewer gives exactly one page file.
        Assert.Single(Directory.GetFiles(Impressora, "*.png"))
        Directory.Delete(Impressora, True)
        I.Close()
    End Sub

    ''' <summary>Arquivos/Importar: Menu's window, the source line holding Texto moved over and imported.</summary>
    Private Shared Sub Importar(Menu As String, Texto As String)
        ' The first source line containing Texto is picked. First throws if no line matches.
        ' ColaSelecao moves it to the destination, and Importar imports it.
        Dialogo("frm_ImportaTabelas",
                Sub(J As frm_ImportaTabelas)
                    J.lbo_Origem.SelectedIndex = Enumerable.Range(0, J.lbo_Origem.Items.Count).First(Function(I) J.lbo_Origem.Items(I).ToString().Contains(Texto))
                    J.cmd_ColaSelecao.PerformClick()
                    J.cmd_Importar.PerformClick()
                End Sub, CallByName(Barra, Menu, CallType.Get))
    End Sub

    <Fact>
    Public Sub Importar_DasTabelasParaOSistema()
        Reiniciar(True)
        ' Lines are matched by the bracketed code or by part of the name.
        Importar("mnu_ArqImpCID", "[J00]")
        Importar("mnu_ArqImpCli", "[20010010]")
        Importar("mnu_ArqImpCir", "Herniorrafia")
        Importar("mnu_ArqImpExa", "Hemograma")
        Importar("mnu_ArqImpRem", "Amoxicilina")
        ' Cleared before importing J00 a second time, so the duplicate's refusal is the only
        ' message.
        Responder()
        Importar("mnu_ArqImpCID", "[J00]")
        Assert.Equal({"ATENÇÃO: Diagnóstico (Nasofaringite aguda [resfriado comum]) já cadastrada com este CID (J00*) !"}, Mensagens)
        ' One diagnosis row, although it was imported twice. The stored CID gets a trailing "*".
        Assert.Equal({"J00*|Nasofaringite aguda [resfriado comum]|0"}, Linhas("select CIDDIA, NOMDIA, ESPECI from Diagnosticos"))
        Assert.Equal({"20010010*|Eletrocardiograma convencional|40|3"}, Linhas("select AMBCLI, NOMCLI, QCHCLI, TABCLI from TratClinicos"))
        Assert.Equal({"45060017*|Herniorrafia inguinal unilateral|500|3|1"}, Linhas("select AMBCIR, NOMCIR, QCHCIR, PORCIR, AUXCIR from TratCirurgicos"))
        Assert.Equal({"28010140*|Hemograma completo|30"}, Linhas("select AMBEXA, NOMEXA, QCHEXA from Exames"))
        Assert.Equal({"Amoxicilina|Amoxicilina|Oral|0"}, Linhas("select NOCREM, NOQREM, USOREM, ESPECI from Remedios"))
        ' The imported diagnosis in its table's form.
        Clicar(Barra.mnu_ArqTabDia)
        ' The form shows the CID without the stored "*".
        Assert.Equal("J00", Forms.frm_Diagnosticos.txt_CIDDIA.Text)
        Forms.frm_Diagnosticos.Close()
    End Sub

    <Fact>
    Public Sub Exportar_EscreveOsArquivosDosCadastrosEscolhidos()
        Reiniciar(True)
        Clicar(Barra.mnu_ArqPac)
        ' The patient goes in through the form, so it gets number 1 and the default plan, both of
        ' which appear in the exported text.
        Clicar(Forms.frm_Pacientes.cmd_Incluir)
        Forms.frm_Pacientes.txt_NOMPAC.Text = "MARIA DA SILVA"
        Clicar(Forms.frm_Pacientes.cmd_Salvar)
        Forms.frm_Pacientes.Close()
        ' A consultation in the period and one after it.
        For Each Dia In {Today, Today.AddDays(30)}
            ' The Jet date literal between # signs is written month first. HORCON 600 is exported
            ' as 10:00, that is 600 / 60.
            dbg_Sistema.Execute("insert into AgendaConsultas (MEDICO, DATCON, HORCON, TIPCON, NUMPAC, NOMPAC, TELPAC, CONNUM, STATUS) values (1, #" &
                                Format(Dia, "MM/dd/yyyy") & "#, 600, 1, 1, 'MARIA DA SILVA', '1155550101', 0, 0)")
        Next
        Dim Exporta As String = Path.Combine(Pasta, "EXPORTA")
        ' The export folder is emptied, so the files listed afterwards are this export's.
        Array.ForEach(Directory.GetFiles(Exporta), AddressOf File.Delete)
        Clicar(Barra.mnu_ArqExp)
        With Forms.frm_Exporta
            Responder()
            ' With nothing checked the export is refused and the form stays open.
            Clicar(.cmd_Exportar)
            Assert.Equal({"ATENÇÃO: Não há nenhum cadastro selecionado para exportação !"}, Mensagens)
            .chk_ListagensPaciente0.Checked = True
            .chk_ListagensConsulta2.Checked = True
            ' Recados is checked but has nothing in the period: it only adds a message and writes
            ' no file, so two files are expected.
            .chk_ListagensRecados3.Checked = True
            Responder()
            Clicar(.cmd_Exportar)
            ' A completed export hides the form.
            Assert.False(.Visible)
        End With
        Assert.Equal({"ATENÇÃO: Não há nenhum recado agendado para o período selecionado !"}, Mensagens)
        Assert.Equal({"AgendaConsultas.txt", "Pacientes.txt"}, Directory.GetFiles(Exporta).Select(Function(A) Path.GetFileName(A)).OrderBy(Function(A) A))
        Dim Paciente = File.ReadAllLines(Path.Combine(Exporta, "Pacientes.txt"))
        ' The patient file starts with an empty line, then the quoted name followed by its number.
        Assert.Equal({"", """MARIA DA SILVA (1)"""}, Paciente.Take(2))
        Assert.Contains("""PARTICULAR""", Paciente)
        Dim Consultas = File.ReadAllLines(Path.Combine(Exporta, "AgendaConsultas.txt"))
        ' Only today's consultation falls in the period. The one 30 days ahead adds no line, and
        ' the consultation line is the third.
        Assert.Equal(3, Consultas.Length)
        Assert.StartsWith("""10:00 ", Consultas(2))
        Assert.Contains("MARIA DA SILVA (1) 1155550101 PARTICULAR", Consultas(2))
    End Sub

    <Fact>
    Public Sub Editar_RecortaCopiaColaELimpaOCampoAtivo()
        Reiniciar(True)
        Clicar(Barra.mnu_ArqTabDie)
        With Forms.frm_Dietas
            ' With the clipboard empty, Cola starts disabled, and the assertion below relies on
            ' that.
            My.Computer.Clipboard.Clear()
            Clicar(.cmd_Incluir)
            ' The Editar commands act on the form's active control, so it is set explicitly.
            .ActiveControl = .txt_TITDIE
            .txt_TITDIE.Text = "DIETA LEVE"
            ' Selects "LEVE" (characters 6 to 9). Cutting it leaves "DIETA " and enables Cola.
            .txt_TITDIE.Select(6, 4)
            Assert.False(Barra.ToolStripButtonCola.Enabled)
            Clicar(Barra.mnu_EdiRec)
            Assert.Equal("DIETA ", .txt_TITDIE.Text)
            Assert.True(Barra.ToolStripButtonCola.Enabled)
            ' A paste at the start gives "LEVEDIETA ". Then "DIETA" (from 4, length 5) is copied
            ' and pasted at the end, position 10.
            .txt_TITDIE.Select(0, 0)
            Clicar(Barra.mnu_EdiCol)
            Assert.Equal("LEVEDIETA ", .txt_TITDIE.Text)
            .txt_TITDIE.Select(4, 5)
            Clicar(Barra.mnu_EdiCop)
            .txt_TITDIE.Select(10, 0)
            Clicar(Barra.ToolStripButtonCola)
            Assert.Equal("LEVEDIETA DIETA", .txt_TITDIE.Text)
            Clicar(Barra.mnu_EdiLim)
            Assert.Equal("", .txt_TITDIE.Text)
            ' Cancelar ends the inclusion, so closing the form saves nothing.
            Clicar(.cmd_Cancelar)
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Right after Arquivos/Pacientes the Editar record commands and the toolbar's are on, but
    ''' Excluir, which is off for a deceased patient and on again for the next one.
    ''' </summary>
    <Fact>
    Public Sub Pacientes_ComandosAoAbrirEExcluirDoFalecido()
        Reiniciar(True)
        ' OBTPAC -1 is Jet's True and marks ANA as deceased. BIA has no such mark.
        dbg_Sistema.Execute("insert into Pacientes (NUMPAC, MEDICO, NOMPAC, NUMCON, OBTPAC) values (1, 0, 'ANA', 0, -1)")
        dbg_Sistema.Execute("insert into Pacientes (NUMPAC, MEDICO, NOMPAC, NUMCON) values (2, 0, 'BIA', 0)")
        Clicar(Barra.mnu_ArqPac)
        With Forms.frm_Pacientes
            Clicar(.cmd_Primeiro)
            ' The order is Anterior, Próximo, Incluir, Localizar, Imprimir, first, last, then
            ' Excluir in the menu and in the toolbar, which are the only two off for ANA.
            Assert.Equal({True, True, True, True, True, True, True, False, False},
                         {Barra.mnu_EdiAnt.Enabled, Barra.mnu_EdiPro.Enabled, Barra.mnu_EdiInc.Enabled, Barra.mnu_EdiLoc.Enabled, Barra.mnu_EdiImp.Enabled,
                          Barra.ToolStripButtonPrimeiro.Enabled, Barra.ToolStripButtonUltimo.Enabled, Barra.mnu_EdiExc.Enabled, Barra.ToolStripButtonExclui.Enabled})
            ' Moving to BIA turns both Excluir commands on again.
            Clicar(.cmd_Proximo)
            Assert.True(Barra.mnu_EdiExc.Enabled And Barra.ToolStripButtonExclui.Enabled)
            .Close()
        End With
    End Sub

    ''' <summary>A command from the toolbar leaves the record commands on while the form stays the
    ''' active window.</summary>
    <Fact>
    Public Sub Especialidades_ComandosSeguemAtivosAposABarra()
        Reiniciar(True)
        dbg_Sistema.Execute("insert into Especialidades (NUMESP, NOMESP) values (1, 'CARDIOLOGIA')")
        Clicar(Barra.mnu_ArqTabEsp)
        ' Primeiro from the toolbar shows GERAL, number 0, ahead of the inserted specialty.
        Clicar(Barra.ToolStripButtonPrimeiro)
        Assert.Equal("GERAL", Forms.frm_Especialidades.txt_NOMESP.Text)
        ' After a toolbar command the form is still the active window, so Próximo stays enabled in
        ' both places.
        Assert.True(Barra.ToolStripButtonProximo.Enabled And Barra.mnu_EdiPro.Enabled)
        Forms.frm_Especialidades.Close()
    End Sub

    ''' <summary>
    ''' The doctor filters: a patient's plans and referrals are those of the practice (MEDICO 0) and
    ''' of the patient's doctor (FiltroMedTab), and a user tied to a doctor browses only the
    ''' practice's plans and that doctor's (FiltroMed).
    ''' </summary>
    <Fact>
    Public Sub FiltrosDoMedico_ConveniosEIndicacoes()
        Reiniciar(True)
        ' Plan 2 belongs to doctor 1 and plan 3 to doctor 2. The referral belongs to doctor 1.
        dbg_Sistema.Execute("insert into Convenios (NUMCON, MEDICO, SIGCON, PLACON, NOMCON, STATUS) values (2, 1, 'UNIMED', '', 'UNIMED', 1)")
        dbg_Sistema.Execute("insert into Convenios (NUMCON, MEDICO, SIGCON, PLACON, NOMCON, STATUS) values (3, 2, 'AMIL', '', 'AMIL', 1)")
        dbg_Sistema.Execute("insert into Indicacoes (NUMIND, MEDICO, NOMIND) values (1, 1, 'DR JOSE')")
        Clicar(Barra.mnu_ArqPac)
        ' Each list is reduced to its items' Valor, joined by "|".
        Dim Itens = Function(C As ComboBox) String.Join("|", C.Items.Cast(Of MeuItemData).Select(Function(I) I.Valor))
        With Forms.frm_Pacientes
            Clicar(.cmd_Incluir)
            ' With no doctor chosen, only the practice's plans (1 and 0) and referral 0 are
            ' listed.
            Assert.Equal("1|0", Itens(.cbo_NUMCON))
            Assert.Equal("0", Itens(.cbo_NUMIND))
            .cbo_MEDPAC.SelectedIndex = 1
            ' The doctor at index 1 adds plan 2 and referral 1, never plan 3.
            Assert.Equal("1|0|2", Itens(.cbo_NUMCON))
            Assert.Equal("0|1", Itens(.cbo_NUMIND))
            Clicar(.cmd_Cancelar)
            .Close()
        End With
        ' Ties the user to doctor 1 for the browsing below.
        vag_MEDUSU = 1
        Clicar(Barra.mnu_ArqTabCon)
        With Forms.frm_Convenios
            Dim Vistos As New List(Of String)
            Clicar(.cmd_Primeiro)
            For I As Integer = 1 To 4
                Vistos.Add(.txt_NUMCON.Text)
                Clicar(.cmd_Proximo)
            Next
            ' Four Próximo steps give 0, 1, 2 and then 2 again. Plan 3 is never reached, and the
            ' last step stays on the last allowed record.
            Assert.Equal({"0", "1", "2", "2"}, Vistos)
            .Close()
        End With
        ' Set back so later tests run without a doctor filter.
        vag_MEDUSU = 0
    End Sub

    ''' <summary>
    ''' Unregistered (demo) licence: up to 25 patients a new one may be included, past that the
    ''' code's own message refuses it. A number already used is refused with its message.
    ''' </summary>
    <Fact>
    Public Sub Pacientes_LimiteDemoENumeroRepetido()
        Reiniciar(True)
        ' 25 patients bring the table to the limit checked below.
        For N As Integer = 1 To 25
            dbg_Sistema.Execute("insert into Pacientes (NUMPAC, MEDICO, NOMPAC, NUMCON) values (" & N & ", 0, 'PACIENTE " & N & "', 0)")
        Next
        Clicar(Barra.mnu_ArqPac)
        With Forms.frm_Pacientes
            Clicar(.cmd_Incluir)
            Assert.Equal("inclusão", .operacao)
            ' The suggested number is the next after the highest, 25 + 1.
            Assert.Equal("26", .txt_NUMPAC.Text)
            .txt_NUMPAC.Text = "7"
            .txt_NOMPAC.Text = "MARIA DA SILVA"
            Responder()
            Clicar(.cmd_Salvar)
            ' MEDICO 0 is named Consultório in the message.
            Assert.Equal({"ATENÇÃO: Paciente PACIENTE 7 (Médico: Consultório) já cadastrado com este número !"}, Mensagens)
            .txt_NUMPAC.Text = "26"
            ' With number 26 the save goes through, giving the 26th patient.
            Clicar(.cmd_Salvar)
            Assert.Equal("", .operacao)
            Responder()
            Clicar(.cmd_Incluir)
            Assert.Equal("", .operacao)
            ' With 26 patients Incluir is refused at once, and operacao stays empty.
            Assert.StartsWith("ATENÇÃO: Limite de cadastro esgotado para versão de Demonstração.", Mensagens.Single())
            .Close()
        End With
        Assert.Equal(26, Linhas("select NUMPAC from Pacientes").Count)
    End Sub

    ''' <summary>Two medicines sharing a chemical name, browsed in that order: the one shown is the one deleted.</summary>
    <Fact>
    Public Sub Remedios_ExcluiOMostradoEntreOsDeMesmoNomeQuimico()
        Reiniciar(True)
        dbg_Sistema.Execute("insert into Remedios (NUMREM, NOCREM, NOQREM) values (1, 'NOVALGINA', 'DIPIRONA')")
        ' Both medicines share DIPIRONA, so the chemical-name order has a tie.
        dbg_Sistema.Execute("insert into Remedios (NUMREM, NOCREM, NOQREM) values (2, 'DORFLEX', 'DIPIRONA')")
        Clicar(Barra.mnu_ArqTabRem)
        With Forms.frm_Remedios
            Clicar(.cmd_OrdNomeQuimico)
            ' In that order DORFLEX is the last, and it is the one deleted after Yes confirms.
            Clicar(.cmd_Ultimo)
            Assert.Equal("DORFLEX", .txt_NOCREM.Text.Trim())
            Responder("Yes")
            Clicar(.cmd_Excluir)
            .Close()
        End With
        Assert.Equal({"NOVALGINA"}, Linhas("select NOCREM from Remedios"))
    End Sub

    ''' <summary>The import window closed without importing, the table still empty: the form stays blank.</summary>
    <Fact>
    Public Sub Remedios_ImportarNadaComATabelaVazia()
        Reiniciar(True)
        Clicar(Barra.mnu_ArqTabRem)
        With Forms.frm_Remedios
            ' The import window is cancelled. With the table still empty, no record is loaded into
            ' the form.
            Dialogo("frm_ImportaTabelas", Sub(J) J.cmd_Cancelar.PerformClick(), .cmd_Importar)
            Assert.Equal("", .txt_NOCREM.Text)
            .Close()
        End With
    End Sub

    ''' <summary>A quantity of CHs shown with its group separator keeps its value when the field is left again.</summary>
    <Fact>
    Public Sub TratCirurgicos_QuantidadeDeMilharesMantida()
        Reiniciar(True)
        Clicar(Barra.mnu_ArqTabCir)
        With Forms.frm_TratCirurgicos
            Clicar(.cmd_Incluir)
            .txt_AMBCIR.Text = "30101010" : .txt_NOMCIR.Text = "SUTURA" : .txt_AUXCIR.Text = "1" : .txt_PORCIR.Text = "2"
            .txt_QCHCIR.Text = "1234"
            For Vez As Integer = 1 To 2
                ' OnLeave is protected, so it is invoked through reflection. The second Leave
                ' reads the already formatted "1.234" and must keep the value 1234 instead of
                ' reading the dot as a decimal point.
                GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(.txt_QCHCIR, {EventArgs.Empty})
            Next
            Assert.Equal("1.234", .txt_QCHCIR.Text)
            Clicar(.cmd_Salvar)
            .Close()
        End With
        ' The saved value is the plain number, without the separator.
        Assert.Equal({"1234"}, Linhas("select QCHCIR from TratCirurgicos"))
    End Sub

    ''' <summary>Exams are included under the user's right on exams, not the one on clinical treatments.</summary>
    <Fact>
    Public Sub Exames_IncluirPeloAcessoAExames()
        Reiniciar(True)
        Clicar(Barra.mnu_ArqTabExa)
        ' The right on clinical treatments is changed only after the form opens. Incluir must
        ' still work, since exams are checked against their own right.
        vag_ACECLI = 1
        With Forms.frm_Exames
            Clicar(.cmd_Incluir)
            Assert.Equal("inclusão", .operacao)
            Clicar(.cmd_Cancelar)
            .Close()
        End With
        ' Set back to 9, so later tests do not run with 1.
        vag_ACECLI = 9
    End Sub

End Class
