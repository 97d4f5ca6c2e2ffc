' Manages user sessions against the tbg_Usuarios table. It sets and clears each user's logged-in
' flag, copies a user's record into the global vag_ variables, reports who else is logged in,
' warns about password age and appends access entries to login.txt. Lookups position the shared
' tbg_Usuarios cursor with Seek on the NOMUSU index, and mdg_UsuarioSomaCampo reads whatever
' record that cursor currently sits on. mdg_LerUsuario compares two stored check fields with
' values computed from the record and ends the program on any mismatch. On exit, mdg_SairSistema
' clears the flag, writes a log line, closes all files and ends.
Option Explicit On
Imports System.Management
Module FuncoesUsuarios
   ''' <summary>
   ''' Seeks NOM; an unknown name closes the main MDI form instead of returning an error. When the
   ''' name is found, the flag is always written, even after the warning, so a second login still
   ''' goes through. Passing False is how logout clears the flag.
   ''' </summary>
   Sub mdg_UsuarioLogar(ByRef NOM As String, ByRef Sta As Boolean)
      'Atualiza o Status (Logged ou Deslogged) do usuario no Banco de Dados 
      'NOM - Nome do usuario que tera o Status atualizado.
      'Sta - Status, Logged:=True, Deslogged:=False
      With tbg_Usuarios
      ' The index must be set before Seek; "=" requires an exact match on the indexed name column.
      .Index = "NOMUSU"
      .Seek("=", NOM)
       If .NoMatch Then
         MsgBox("Usuário inexistente !", MsgBoxStyle.Exclamation, "ATENÇÃO")
         frmMDI_Sistema.Close()
      Else
         ' The warning appears only when logging in (Sta True) over a flag that is already set,
         ' never on logout.
         If .Fields("LOGUSU").Value And Sta Then
            'Se o usuario ja estiver logado em outro micro deve alertar o usuario
            MsgBox("Usuário já logado em outro micro (estação) !", MsgBoxStyle.Exclamation, "ATENÇÃO")
         End If 'FIM: If LOGUSU And Sta Then
         ' Edit and Update act on the record Seek just found; Update commits the new flag value.
         .Edit()
         .Fields("LOGUSU").Value = Sta
         .Update()
      End If 'FIM: If .NoMatch Then
      End With ' tbg_Usuarios
   End Sub 'FIM: mdg_UsuarioLogar
   ''' <summary>
   ''' Copies the matched record into the vag_ globals, then verifies it against CR1USU and CR2USU.
   ''' The verification depends on the cursor still being on the record found by this Seek.
   ''' </summary>
   Sub mdg_LerUsuario(ByRef NOM As String)
      'Le registro de usuario 
      'NOM - Nome do usuario que tera o Status verificado.
      With tbg_Usuarios
      .Index = "NOMUSU"
      .Seek("=", NOM)
      If .NoMatch Then
         MsgBox("Usuário inexistente !", MsgBoxStyle.Exclamation, "ATENÇÃO")
         frmMDI_Sistema.Close()
      Else
         vag_NOMUSU = .Fields("NOMUSU").Value
         vag_SENUSU = .Fields("SENUSU").Value
         ' A Null password date falls back to today, so mdg_VerificaTrocaSenha counts zero days
         ' for that user.
         vag_DATSEN = IIf(IsDBNull(.Fields("DTSSEN").Value), Today, .Fields("DTSSEN").Value)
         vag_GRPUSU = .Fields("GRPUSU").Value
         vag_MEDUSU = .Fields("MEDUSU").Value
         vag_LOGUSU = .Fields("LOGUSU").Value
         vag_TEMUSU = .Fields("TEMUSU").Value
         ' When vag_SISNOR is False, any stored level above 1 is capped at 1: 3 becomes 1, while 0
         ' and 1 are kept. When vag_SISNOR is True the stored value is used unchanged.
         vag_ACEPAC = IIf(Not vag_SISNOR And .Fields("ACEPAC").Value > 1, 1, .Fields("ACEPAC").Value)
         vag_ACEPRH = IIf(Not vag_SISNOR And .Fields("ACEPRH").Value > 1, 1, .Fields("ACEPRH").Value)
         vag_ACEPRC = IIf(Not vag_SISNOR And .Fields("ACEPRC").Value > 1, 1, .Fields("ACEPRC").Value)
         vag_ACEPRI = IIf(Not vag_SISNOR And .Fields("ACEPRI").Value > 1, 1, .Fields("ACEPRI").Value)
         vag_ACEAGE = IIf(Not vag_SISNOR And .Fields("ACEAGE").Value > 1, 1, .Fields("ACEAGE").Value)
         vag_ACEAGC = IIf(Not vag_SISNOR And .Fields("ACEAGC").Value > 1, 1, .Fields("ACEAGC").Value)
         vag_ACEAGR = IIf(Not vag_SISNOR And .Fields("ACEAGR").Value > 1, 1, .Fields("ACEAGR").Value)
         vag_ACEAGL = IIf(Not vag_SISNOR And .Fields("ACEAGL").Value > 1, 1, .Fields("ACEAGL").Value)
         vag_ACEAGS = IIf(Not vag_SISNOR And .Fields("ACEAGS").Value > 1, 1, .Fields("ACEAGS").Value)
         vag_ACEAGT = IIf(Not vag_SISNOR And .Fields("ACEAGT").Value > 1, 1, .Fields("ACEAGT").Value)
         vag_ACECON = IIf(Not vag_SISNOR And .Fields("ACECON").Value > 1, 1, .Fields("ACECON").Value)
         vag_ACEIND = IIf(Not vag_SISNOR And .Fields("ACEIND").Value > 1, 1, .Fields("ACEIND").Value)
         vag_ACEESP = IIf(Not vag_SISNOR And .Fields("ACEESP").Value > 1, 1, .Fields("ACEESP").Value)
         vag_ACEDIA = IIf(Not vag_SISNOR And .Fields("ACEDIA").Value > 1, 1, .Fields("ACEDIA").Value)
         vag_ACECLI = IIf(Not vag_SISNOR And .Fields("ACECLI").Value > 1, 1, .Fields("ACECLI").Value)
         vag_ACECIR = IIf(Not vag_SISNOR And .Fields("ACECIR").Value > 1, 1, .Fields("ACECIR").Value)
         vag_ACEEXA = IIf(Not vag_SISNOR And .Fields("ACEEXA").Value > 1, 1, .Fields("ACEEXA").Value)
         vag_ACEREM = IIf(Not vag_SISNOR And .Fields("ACEREM").Value > 1, 1, .Fields("ACEREM").Value)
         vag_ACEDIE = IIf(Not vag_SISNOR And .Fields("ACEDIE").Value > 1, 1, .Fields("ACEDIE").Value)
         vag_ACEORI = IIf(Not vag_SISNOR And .Fields("ACEORI").Value > 1, 1, .Fields("ACEORI").Value)
         vag_ACELAU = IIf(Not vag_SISNOR And .Fields("ACELAU").Value > 1, 1, .Fields("ACELAU").Value)
         vag_ACEANA = IIf(Not vag_SISNOR And .Fields("ACEANA").Value > 1, 1, .Fields("ACEANA").Value)
         vag_ACEANO = IIf(Not vag_SISNOR And .Fields("ACEANO").Value > 1, 1, .Fields("ACEANO").Value)
         vag_ACEIMG = IIf(Not vag_SISNOR And .Fields("ACEIMG").Value > 1, 1, .Fields("ACEIMG").Value)
         vag_ACELIC = IIf(Not vag_SISNOR And .Fields("ACELIC").Value > 1, 1, .Fields("ACELIC").Value)
         vag_ACEMED = IIf(Not vag_SISNOR And .Fields("ACEMED").Value > 1, 1, .Fields("ACEMED").Value)
         vag_ACEUSU = IIf(Not vag_SISNOR And .Fields("ACEUSU").Value > 1, 1, .Fields("ACEUSU").Value)
         ' Unlike the fields above, a Null here gives 0. When vag_SISNOR is False, values above 1
         ' become 0 rather than 1: stored 2 gives 0, stored 1 stays 1. The outer If
         ' short-circuits, so the inner IIf never runs on a Null.
         vag_ACECOP = If(IsDBNull(.Fields("ACECOP").Value), 0, IIf(Not vag_SISNOR And .Fields("ACECOP").Value > 1, 0, .Fields("ACECOP").Value))
         vag_ACEREC = If(IsDBNull(.Fields("ACEREC").Value), 0, IIf(Not vag_SISNOR And .Fields("ACEREC").Value > 1, 0, .Fields("ACEREC").Value))
         ' These values are taken as stored, with no Null handling and no vag_SISNOR adjustment.
         vag_ACIPRO = .Fields("ACIPRO").Value
         vag_ACIAGE = .Fields("ACIAGE").Value
         vag_ACIAGC = .Fields("ACIAGC").Value
         vag_ACIAGR = .Fields("ACIAGR").Value
         vag_ACIAGL = .Fields("ACIAGL").Value
         vag_ACIAGS = .Fields("ACIAGS").Value
         vag_ACIAGT = .Fields("ACIAGT").Value
         ' These values are forced to 0 whenever vag_SISNOR is False and read from the record
         ' otherwise.
         vag_ACIEXA = IIf(Not vag_SISNOR, 0, .Fields("ACIEXA").Value)
         vag_ACIRTA = IIf(Not vag_SISNOR, 0, .Fields("ACIRTA").Value)
         vag_ACIDIE = IIf(Not vag_SISNOR, 0, .Fields("ACIDIE").Value)
         vag_ACIORI = IIf(Not vag_SISNOR, 0, .Fields("ACIORI").Value)
         vag_ACILAU = IIf(Not vag_SISNOR, 0, .Fields("ACILAU").Value)
         vag_ACIREL = IIf(Not vag_SISNOR, 0, .Fields("ACIREL").Value)
         vag_ACIREC = IIf(Not vag_SISNOR, 0, .Fields("ACIREC").Value)
         ' ACIATE, ACIMOV and ACILIS ignore vag_SISNOR and are copied as stored.
         vag_ACIATE = .Fields("ACIATE").Value
         vag_ACIREC = IIf(Not vag_SISNOR, 0, .Fields("ACIREC").Value)
         vag_ACIMOV = .Fields("ACIMOV").Value
         vag_ACILIS = .Fields("ACILIS").Value
         ' A Null TCTD reads as False.
         vag_ACTCTD = IIf(IsDBNull(.Fields("TCTD").Value), False, .Fields("TCTD").Value)
         ' OrElse skips the comparison when the field is Null. The check applies
         ' mdg_Cripitografia1 to the string built by mdg_UsuarioSomaCampo from the current record.
         ' Any mismatch shows the warning, closes every file opened with FileOpen and terminates
         ' the process with End.
         If IsDBNull(.Fields("CR1USU").Value) OrElse .Fields("CR1USU").Value <> mdg_Cripitografia1(mdg_UsuarioSomaCampo) Then
            MsgBox("Tabela de Usuários alterada sem autorização, Cuidado!", MsgBoxStyle.Exclamation, "RaltaZa 2021 - ATENÇÃO!")
            FileClose()
            End
         End If

         ' A second, independent check uses mdg_Cripitografia2 on the same string; both checks
         ' must pass for the load to finish.
         If IsDBNull(.Fields("CR2USU").Value) OrElse .Fields("CR2USU").Value <> mdg_Cripitografia2(mdg_UsuarioSomaCampo) Then
            MsgBox("Tabela de Usuários alterada sem autorização, Cuidado!", MsgBoxStyle.Exclamation, "RaltaZa 2021 - ATENÇÃO!")
            FileClose()
            End
         End If

      End If 'FIM: If .NoMatch Then
      End With
   End Sub 'FIM: mdg_LerUsuario
   ''' <summary>
   ''' Fills the same globals for the built-in ADM login without reading the table, so no integrity
   ''' check runs. Every access level is 9, GRPUSU and MEDUSU are 0, and the password is empty.
   ''' </summary>
   Sub mdg_LerUsuarioAdm()
      'Carrega as permissoes do usuario administrador
         vag_NOMUSU = "ADM"
         vag_SENUSU = ""
         vag_GRPUSU = 0
         vag_MEDUSU = 0
         vag_LOGUSU = True
         vag_TEMUSU = 0
         vag_ACEPAC = 9
         vag_ACEPRH = 9
         vag_ACEPRC = 9
         vag_ACEPRI = 9
         vag_ACEAGE = 9
         vag_ACEAGC = 9
         vag_ACEAGR = 9
         vag_ACEAGL = 9
         vag_ACEAGS = 9
         vag_ACEAGT = 9
         vag_ACECON = 9
         vag_ACEIND = 9
         vag_ACEESP = 9
         vag_ACEDIA = 9
         vag_ACECLI = 9
         vag_ACECIR = 9
         vag_ACEEXA = 9
         vag_ACEREM = 9
         vag_ACEDIE = 9
         vag_ACEORI = 9
         vag_ACELAU = 9
         vag_ACEANA = 9
         vag_ACEANO = 9
         vag_ACEIMG = 9
         vag_ACELIC = 9
         vag_ACEMED = 9
         vag_ACEUSU = 9
         vag_ACECOP = 9
         vag_ACEREC = 9
         vag_ACIPRO = 9
         vag_ACIAGE = 9
         vag_ACIAGC = 9
         vag_ACIAGR = 9
         vag_ACIAGL = 9
         vag_ACIAGS = 9
         vag_ACIAGT = 9
         vag_ACIEXA = 9
         vag_ACIRTA = 9
         vag_ACIDIE = 9
         vag_ACIORI = 9
         vag_ACILAU = 9
         vag_ACIREL = 9
         vag_ACIATE = 9
         vag_ACIREC = 9
         vag_ACIMOV = 9
         vag_ACILIS = 9
         vag_ACTCTD = True
   End Sub 'FIM: mdg_LerUsuarioAdm
   ''' <summary>
   ''' Walks the whole table from the first record. It returns True if any record other than
   ''' vag_NOMUSU has its flag set, and it keeps scanning after a match. Afterwards the cursor is
   ''' left at EOF, so code must Seek again before reading a record.
   ''' </summary>
   Function mdg_VerificaUsuariosLogados() As Boolean
      'Verifica se ha algum usuario logado
      'mdg_VerificaUsuariosLogados - Retorna False: Nao ha usuarios logados/True:Ha usuario logado
      Dim Sta As Boolean
      Sta = False
      With tbg_Usuarios
      .Index = "NOMUSU"
      .MoveFirst()
      Do Until .EOF
         If .Fields("LOGUSU").Value And .Fields("NOMUSU").Value <> vag_NOMUSU Then Sta = True
         .MoveNext()
      Loop
      End With 'tbg_Usuarios
      mdg_VerificaUsuariosLogados = Sta
   End Function 'FIM: mdg_VerificaUsuariosLogados
   ''' <summary>
   ''' Returns True only when NOM exists and its flag is set. An unknown name gives False with no
   ''' message, unlike mdg_UsuarioLogar.
   ''' </summary>
   Function mdg_VerificaSeUsuarioEstaLogado(ByRef NOM As String) As Boolean
      'Verifica se determinado usuario esta logado
      'mdg_VerificaSeUsuarioEstaLogado - Retorna False: Usuario nao esta logado/True:Usuario logado
      Dim Sta As Boolean
      Sta = False
      With tbg_Usuarios
      .Index = "NOMUSU"
      .Seek("=", NOM)
      If Not .NoMatch Then
         If .Fields("LOGUSU").Value Then Sta = True
      End If
      End With 'tbg_Usuarios
      mdg_VerificaSeUsuarioEstaLogado = Sta
   End Function 'FIM: mdg_VerificaSeUsuarioEstaLogado
   ''' <summary>
   ''' Counts whole calendar days as the difference of the two dates' OLE Automation values. For
   ''' example, a change 165 days ago hits the &gt;=160 case, says 15 days remain and returns True;
   ''' at 180 or more days it returns False. A date in the future gives a negative count and lands
   ''' in Case Else. Users with vag_USUADM skip the check entirely. Vez is a Short, so a gap above
   ''' 32767 days overflows.
   ''' </summary>
   Function mdg_VerificaTrocaSenha(ByRef DAT As Date) As Boolean
      'Verifica se a senha do usuario esta vencida
      'DAT - Data da ultima alteracao da senha de usuario pelo usuario
      'mdg_VerificaTrocaSenha - Retorna False: Senha esta vencida/True: Senha nao esta vencida
      Dim Vez As Short
      If Not vag_USUADM Then
         Vez = DateValue(Today).ToOADate - DateValue(DAT).ToOADate
         Select Case Vez
            Case Is >= 180
               MsgBox("Seu prazo para trocar sua senha expirou, troque sua senha !", MsgBoxStyle.Exclamation, "ATENÇÃO")
               mdg_VerificaTrocaSenha = False
            Case Is >= 160
               MsgBox("Favor trocar sua senha, seu prazo vencerá em " & 180 - Vez & " dias !", MsgBoxStyle.Exclamation, "ATENÇÃO")
               mdg_VerificaTrocaSenha = True
            Case Else
               mdg_VerificaTrocaSenha = True
         End Select
      Else
         mdg_VerificaTrocaSenha = True
      End If 
   End Function 'FIM: mdg_VerificaTrocaSenha
   ''' <summary>
   ''' Appends one line per call to login.txt in the application folder. WriteLine writes
   ''' comma-separated fields with strings in quotes: the timestamp, the user name, then the three
   ''' flags turned into text by concatenating with "". Shared mode lets other processes open the
   ''' file at the same time. On exit this is called with LOG False.
   ''' </summary>
   Sub mdg_RegistraAcessoUsuario(ByRef USU As String, ByRef NOM As Boolean, ByRef SEN As Boolean, ByRef LOG As Boolean)
      'Registra acessos de usuarios ao sistema
      'USU - Usuario que foi validado
      'NOM - True:Usuario reconhecido pelo sistema ; False: Usuario nao reconhecido
      'SEN - True:Senha certa ; False: Senha errada
      'LOG - True: Login normal
      Dim arqLOG As String
      Dim NumARQ As Short
      Dim DirSis As String
      ' Adds a backslash only when the path does not already end with one; for example, a drive
      ' root that ends in "\" gets none.
      DirSis = IIf(Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\")
      arqLOG = My.Application.Info.DirectoryPath & DirSis & "login.txt"
      ' FreeFile returns an unused file number, so this file cannot clash with others already
      ' open.
      NumARQ = FreeFile()
      FileOpen(NumARQ, arqLOG, OpenMode.Append, OpenAccess.Default, OpenShare.Shared)
      WriteLine(NumARQ, Now & "", USU & "", "" & NOM & "", "" & SEN & "", "" & LOG & "")
      FileClose(NumARQ)
   End Sub 'FIM: mdg_RegistraAcessoUsuario
   ''' <summary>
   ''' Builds one string by appending the current record's field values in a fixed order, so
   ''' reordering, adding or removing a field changes the value checked against CR1USU and CR2USU.
   ''' SENUSU is included, so a password change alters the string. LOGUSU, DTSSEN, TEMUSU, ACECOP,
   ''' ACEREC and TCTD are left out, so logging in or out and password dates do not affect it.
   ''' </summary>
   Function mdg_UsuarioSomaCampo() As String
      'Soma valores de campos da tabela de usuarios para testar se esta adulterada sem autorizacao
      Dim Tot As String
      Tot = ""
      Tot = Tot & tbg_Usuarios.Fields("NOMUSU").Value
      Tot = Tot & tbg_Usuarios.Fields("SENUSU").Value
      Tot = Tot & tbg_Usuarios.Fields("GRPUSU").Value
      Tot = Tot & tbg_Usuarios.Fields("MEDUSU").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEPAC").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEPRH").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEPRC").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEPRI").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEAGE").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEAGC").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEAGR").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEAGL").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEAGS").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEAGT").Value
      Tot = Tot & tbg_Usuarios.Fields("ACECON").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEIND").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEESP").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEDIA").Value
      Tot = Tot & tbg_Usuarios.Fields("ACECLI").Value
      Tot = Tot & tbg_Usuarios.Fields("ACECIR").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEEXA").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEREM").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEDIE").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEORI").Value
      Tot = Tot & tbg_Usuarios.Fields("ACELAU").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEANA").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEANO").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEIMG").Value
      Tot = Tot & tbg_Usuarios.Fields("ACELIC").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEMED").Value
      Tot = Tot & tbg_Usuarios.Fields("ACEUSU").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIPRO").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIAGE").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIAGC").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIAGR").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIAGL").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIAGS").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIAGT").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIEXA").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIRTA").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIDIE").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIORI").Value
      Tot = Tot & tbg_Usuarios.Fields("ACILAU").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIREL").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIATE").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIREC").Value
      Tot = Tot & tbg_Usuarios.Fields("ACIMOV").Value
      Tot = Tot & tbg_Usuarios.Fields("ACILIS").Value
      Return (Tot)
   End Function

   Sub mdg_MostrarUsuario()
      frmMDI_Sistema.stb_Sistema.Items(2).Text = vag_NOMUSU
      If vag_MEDUSU = 0 Then
         frmMDI_Sistema.stb_Sistema.Items(3).Text = "TODOS"
      Else
         frmMDI_Sistema.stb_Sistema.Items(3).Text = vag_SIGMED(vag_MEDUSU)
      End If
   End Sub 'FIM: mdg_MostrarUsuario
   ''' <summary>
   ''' Administrators and an empty user name skip the logout update and the log line. All files are
   ''' then closed and the process ends, so nothing after a call to this routine runs.
   ''' </summary>
   Sub mdg_SairSistema()
      'Logagem do Usuario
      'Registra Log de Saida do Usuario no Arquivo login.txt
      If vag_NOMUSU <> "" And Not vag_USUADM Then
         mdg_UsuarioLogar(vag_NOMUSU, False)
         mdg_RegistraAcessoUsuario(vag_NOMUSU, True, True, False)
      End If
      FileClose()
      End
   End Sub 'FIM: mdg_SairSistema
End Module 'FIM: FuncoesUsuarios
