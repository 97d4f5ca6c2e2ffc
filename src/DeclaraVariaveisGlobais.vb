''' <summary>
''' Holds the program's shared state as module-level fields, so every form and routine reads and
''' writes one single copy with no instance to pass around. The identification values are Const and
''' are compiled into the code that uses them. Every other field starts at its type default
''' (Nothing, False, 0, DateTime.MinValue) or at its declared initializer, and is assigned at run
''' time. mdg_DeclaraVariaveis fills the fixed-size label tables, the two query filter strings and
''' two option flags, so it must run before any of these is read; until then their slots are
''' Nothing. Each label table maps a small integer code, used as the array index, to its display
''' text.
''' </summary>
Module DeclaraVariaveisGlobais
   '------------------------------------------------------------------------
   '   Variaveis Globais
   '------------------------------------------------------------------------

   Public Corretor As Boolean
   Public Janela As String

#Region "Identifica Sistema"

   ''' <summary>
   ''' Being Const, these values are copied into each caller at compile time, so changing one means
   ''' rebuilding the code that uses it, not just this module.
   ''' </summary>
   Public Const vag_SISNOM As String = "RaltaZa"
   Public Const vag_SISDES As String = "Sistema para Consultórios e Clínicas Médicas"
   Public Const vag_SISVER As String = "2021"
   Public Const vag_SISWIN As String = "Vista, 7, 8 e 10"
   Public Const vag_SISREV As String = "4.0 (Dez/21)"
   Public Const vag_SISANO As String = "1995-2021"
   Public Const vag_SISAUT As String = "João Exemplo da Silva"
    Public Const vag_SISTEL As String = "+55 11 90000-0000"
   Public Const vag_SISEMA As String = "suporte@clinicsoft.example"
   Public Const vag_SISHPG As String = "www.clinicsoft.example"
   Public Const vag_SISREG As String = "99002204"
   Public Const vag_SISLVB As String = " "
   Public Const vag_SISLHE As String = " "

   ''' <summary>
   ''' As a Const Boolean, any branch that tests it is fixed when the code is built, so switching it
   ''' needs a rebuild rather than a run-time assignment.
   ''' </summary>
   Public Const vag_TESTE As Boolean = False

   ''' <summary>
   ''' None of these settings has an initializer, so each is Nothing until some routine assigns it.
   ''' </summary>
   Public vag_yourDDIPhone As String       'Código Internacional do País
   Public vag_yourDDDandPhone As String    'Código de Área
   Public vag_yourIDNice As String
   Public vag_yourInstanceMate As String   'No Mate: ID da instancia Mate
   Public vag_yourIdMate As String         'No Mate: ID do produto Mate
   Public vag_yourSecretMate As String     'No Mate: Senha Secreta do produto
   Public vag_yourUrlChatAPI As String     'No Chat-API: URL fornecida pelo Suporte
   Public vag_yourTokenChatAPI As String   'No Chat-API: Token fornecido pelo Suporte
   Public vag_yourIdZapi As String         'No Z-API: ID da instancia Z-API
   Public vag_yourSecretZapi As String     'No Z-API: Senha Secreta do ID
   Public vag_yourMobile As String         'Celular seu, tipo Android, para os testes
   Public vag_YourMessage As String        'Palavra ou frase com o propósito de teste
   ''' <summary>
   ''' This is the only field in the region with an initializer, and 0 is also the Integer default,
   ''' so the start value is the same either way.
   ''' </summary>
   Public vag_yourTipMessage As Integer = 0 '0 = Texto Puro, 1 = Botões Clicáveis
#End Region

#Region "Dados do Usuario"

    ''' <summary>
    ''' The strings here start as Nothing and the two Booleans as False until assigned.
    ''' </summary>
    Public vag_ULVANO As String
    Public vag_ULVRNU As String
    Public vag_ULVRMA As String
    Public vag_ULVDAT As String
    Public vag_ULVREP As String
    Public vag_AVITFO As String
    Public vag_ULVNOT As String
    Public vag_ULVAVI As Boolean
    Public vag_AVIDAT As String
    Public vag_AVITEM As String
    Public vag_AVINOT As String
    Public vag_AVIAVI As Boolean

#End Region

#Region "Dados do Computador"

    ''' <summary>
    ''' These are plain fields rather than properties, so nothing recomputes them; they hold
    ''' whatever was last written.
    ''' </summary>
    Public vag_ERRNET As Boolean
    Public vag_WinVersionName As String
    Public vag_WinPlatformID As String
    Public vag_WinVersionNo As String
    Public vag_Win64bits As Boolean
    Public vag_Computador As String
   '-----------------------------------
   Public Const vag_DEMLIM As Short = 25 
    Public vag_SISSER As Boolean
    Public vag_SISDRV As String
    Public vag_SISDIR As String
    Public vag_SISFOT As String
    Public vag_SISIMG As String
    Public vag_SISFIM As String
    Public vag_PATHDB As String
    Public vag_PATHFO As String
    Public vag_PATHIM As String
    Public vag_PATHFI As String
    Public vag_TIPVER As Short
    Public vag_SISNOR As Boolean
    Public vag_SISERR As Boolean
    Public vag_SEMBDD As Boolean
    Public vag_SISDEM As Boolean
    Public vag_CONVBD As Boolean
    Public vag_SITFRM As Boolean
    ''' <summary>
    ''' The explicit False equals the Boolean default, so this initializer does not change the start
    ''' value.
    ''' </summary>
    Public vag_MSGATI As Boolean = False
    Public vag_MSGHAB As Boolean
    Public vag_MSGINT As Short
    Public vag_COPINT As Short
    ''' <summary>
    ''' DateTime is a value type, so before any assignment this holds DateTime.MinValue, not
    ''' Nothing.
    ''' </summary>
    Public vag_COPDAT As DateTime
   'Configuração de Impressão
    Public vag_IORETR As Boolean
    Public vag_IPTIPO As Short
    Public vag_IPALTU As Short
    Public vag_IPLARG As Short
    Public vag_IMSUPE As Short
    Public vag_IMINFE As Short
    Public vag_IMESQU As Short
    Public vag_IMDIRE As Short
    Public vag_ICABEC As Boolean
    Public vag_ICABAL As Short
    Public vag_ICABBA As Short
    Public vag_ICABBE As Short
    ''' <summary>
    ''' A VB array declared with (2) has upper bound 2, so this array and vag_ICABTX each hold three
    ''' elements, indexes 0 to 2; the footer pair below has the same shape.
    ''' </summary>
    Public vag_ICABLI(2) As Short
    Public vag_ICABTX(2) As String
    Public vag_IRODAP As Boolean
    Public vag_IRODAL As Short
    Public vag_IRODBA As Short
    Public vag_IRODBE As Short
    Public vag_IRODLI(2) As Short
    Public vag_IRODTX(2) As String
    Public vag_ILOGOT As Boolean
    Public vag_ILGPOS As Short
    Public vag_ILGLOC As String
    Public vag_ILGNOM As String
   'Configuração de Fontes
    Public vag_FNOMC1 As String
    Public vag_FTAMC1 As Short
    Public vag_FNEGC1 As Boolean
    Public vag_FITAC1 As Boolean
    Public vag_FSUBC1 As Boolean
    Public vag_FRISC1 As Boolean
    ''' <summary>
    ''' System.Drawing.Color is a structure, so until assigned this field is Color.Empty rather than
    ''' a real colour; the same holds for the other three colour fields.
    ''' </summary>
    Public vag_FCORC1 As System.Drawing.Color
    Public vag_FNOMC2 As String
    Public vag_FTAMC2 As Short
    Public vag_FNEGC2 As Boolean
    Public vag_FITAC2 As Boolean
    Public vag_FSUBC2 As Boolean
    Public vag_FRISC2 As Boolean
    Public vag_FCORC2 As System.Drawing.Color
    Public vag_FNOMTI As String
    Public vag_FTAMTI As Short
    Public vag_FNEGTI As Boolean
    Public vag_FITATI As Boolean
    Public vag_FSUBTI As Boolean
    Public vag_FRISTI As Boolean
    Public vag_FCORTI As System.Drawing.Color
    Public vag_FNOMGE As String
    Public vag_FTAMGE As Short
    Public vag_FNEGGE As Boolean
    Public vag_FITAGE As Boolean
    Public vag_FSUBGE As Boolean
    Public vag_FRISGE As Boolean
    Public vag_FCORGE As System.Drawing.Color
    Public vag_ALIVER As Short
    Public vag_ESPLIN As Short
    ''' <summary>
    ''' These two are Integer while the print settings above are Short, so they can hold values
    ''' beyond the Short limit of 32767.
    ''' </summary>
    Public vag_LARPAG As Integer
    Public vag_ALTPAG As Integer
   '
    Public vag_EXEINI As String   'Nome do aplicativo atual
    ''' <summary>
    ''' Upper bound 4 gives five slots, indexes 0 through 4.
    ''' </summary>
    Public vag_EXEPRG(4) As String  'Chamada de aplicativos de terceiro para automatização de processos
    Public vag_PROOP1 As Boolean
    Public vag_PROOP2 As Boolean

    ''' <summary>
    ''' With no initializer the zoom starts at 0 until assigned.
    ''' </summary>
    Public vag_CAMPAD As Integer 'Zoom padrão de todas as imagens

#End Region

#Region "Contextos do Sistema"

    'Contextos relacionados ao Sistema
    Public dbg_Registro As DAO.Database
    ''' <summary>
    ''' Each DAO reference stays Nothing until a routine opens and assigns it, and any member access
    ''' before then raises a NullReferenceException.
    ''' </summary>
    Public dbg_Sistema As DAO.Database
    Public dbg_Tabelas As DAO.Database
    ''' <summary>
    ''' The recordsets likewise start as Nothing, and because they are shared, each field holds a
    ''' single recordset used by the whole program.
    ''' </summary>
    Public tbg_Licenca As DAO.Recordset
    Public tbg_Medicos As DAO.Recordset
    Public tbg_Usuarios As DAO.Recordset
    Public tbg_Mensagens As DAO.Recordset
    Public vag_BDRegistro As Boolean
    Public vag_BDSistema As Boolean
    Public vag_BDTabelas As Boolean
    Public vag_BDRegistroExiste As Boolean
    Public vag_BDSistemaExiste As Boolean

#End Region

#Region "Valores Padrões do Sistema"

    ''' <summary>
    ''' Both filters are assigned in mdg_DeclaraVariaveis; read before that call, they are Nothing.
    ''' </summary>
    Public vag_FilPacExc As String
    Public vag_FilPacExcObtCan As String

#End Region

#Region "Dados da Licença"

    ''' <summary>
    ''' All licence fields are strings except vag_ENDTIP, a Short, so digit-only values stored here
    ''' keep any leading zeros.
    ''' </summary>
    Public vag_REGLIC As String
    Public vag_QTMLIC As String
    Public vag_USULIC As String
    Public vag_CGCLIC As String
    Public vag_CNELIC As String
    Public vag_PATLIC As String
    Public vag_PROLIC As String
    Public vag_ENDTIP As Short
    Public vag_ENDLIC As String
    Public vag_ENDNUM As String
    Public vag_ENDCOM As String
    Public vag_ENDIBG As String
    Public vag_BAILIC As String
    Public vag_CIDLIC As String
    Public vag_ESTLIC As String
    Public vag_CEPLIC As String
    Public vag_TE1LIC As String
    Public vag_TE2LIC As String
    Public vag_FAXLIC As String
    Public vag_EMALIC As String
    Public vag_HPGLIC As String
    Public vag_VERSAO As String

#End Region

#Region "Dados dos Médicos"

    ''' <summary>
    ''' The arrays below are declared without bounds, so each is Nothing until a ReDim sizes it, and
    ''' indexing one earlier throws. Those declared with (,) are two-dimensional and take two
    ''' indexes.
    ''' </summary>
    Public vag_QTDMED As Short
    Public vag_QTDMED_Cancelados As Short
    Public vag_NUMMED() As Short
    Public vag_SIGMED() As String
    Public vag_NOMMED() As String
    Public vag_SEXMED() As Short
    Public vag_CPFMED() As String
    Public vag_CRGMED() As Short
    Public vag_CUFMED() As String
    Public vag_CRMMED() As String
    Public vag_CNEMED() As String
    Public vag_ESPMED() As String
    Public vag_TREMED() As String
    Public vag_TCEMED() As String
    Public vag_TBIMED() As String
    Public vag_CBIMED() As String
    Public vag_TITMED(,) As String
    Public vag_CTPMED() As Short
    Public vag_EMAMED() As String
    Public vag_INTMED() As Short
    Public vag_UTIMED(,) As Boolean
    Public vag_ICOMED(,) As Short
    Public vag_TCOMED(,) As Short
    Public vag_PAUMED(,) As Boolean
    Public vag_IPAMED(,) As Short
    Public vag_TPAMED(,) As Short
    ''' <summary>
    ''' Single keeps only about seven significant digits, unlike the Decimal used for vag_VALPRO, so
    ''' longer values are rounded here.
    ''' </summary>
    Public vag_PPAMED() As Single
    Public vag_PCOMED() As Single
    Public vag_CANMED() As Boolean

#End Region

#Region "Dados do Usuario Atual"

    Public vag_USUADM As Boolean
    Public vag_NOMUSU As String
    Public vag_SENUSU As String
    ''' <summary>
    ''' As a DateTime this starts at DateTime.MinValue until assigned.
    ''' </summary>
    Public vag_DATSEN As DateTime
    Public vag_GRPUSU As Short
    Public vag_MEDUSU As Short
    Public vag_LOGUSU As Boolean
    Public vag_TEMUSU As Short
    Public vag_USULOG As Boolean
    '- Definições da Senha
    Public Const vag_TROSEN As Short = 180
    Public Const vag_AVISEN As Short = 160
    Public vag_SENTRO As Boolean
    '- Níveis de Acessos à Classes
    Public vag_ACEPAC As Short
    Public vag_ACEPRH As Short
    Public vag_ACEPRC As Short
    Public vag_ACEPRI As Short
    Public vag_ACEAGE As Short
    Public vag_ACEAGC As Short
    Public vag_ACEAGR As Short
    Public vag_ACEAGL As Short
    Public vag_ACEAGS As Short
    Public vag_ACEAGT As Short
    Public vag_ACECON As Short
    Public vag_ACEIND As Short
    Public vag_ACEESP As Short
    Public vag_ACEDIA As Short
    Public vag_ACECLI As Short
    Public vag_ACECIR As Short
    Public vag_ACEEXA As Short
    Public vag_ACEREM As Short
    Public vag_ACEDIE As Short
    Public vag_ACEORI As Short
    Public vag_ACELAU As Short
    Public vag_ACEANA As Short
    Public vag_ACEANO As Short
    Public vag_ACEIMG As Short
    Public vag_ACELIC As Short
    Public vag_ACEMED As Short
    Public vag_ACEUSU As Short
    Public vag_ACECOP As Short
    Public vag_ACEREC As Short
    Public vag_ACTCTD As Boolean
    '- Níveis Iniciais de Restrições dos Usuários
    Public vag_ACIPRO As Short
    Public vag_ACIAGE As Short
    Public vag_ACIAGC As Short
    Public vag_ACIAGR As Short
    Public vag_ACIAGL As Short
    Public vag_ACIAGS As Short
    Public vag_ACIAGT As Short
    Public vag_ACIEXA As Short
    Public vag_ACIRTA As Short
    Public vag_ACIDIE As Short
    Public vag_ACIORI As Short
    Public vag_ACILAU As Short
    Public vag_ACIREL As Short
    Public vag_ACIATE As Short
    Public vag_ACIREC As Short
    Public vag_ACIMOV As Short
    Public vag_ACILIS As Short

#End Region

#Region "Outras Variáveis"

    Public vag_JanelasFechadas As Boolean
    Public vag_BDAPES As String
    Public vag_TABPES As String
    Public vag_FILPES As String
    ''' <summary>
    ''' Declared As Object, so these two fields can hold any value, and its type is checked only
    ''' where it is used.
    ''' </summary>
    Public vag_ORDPES As Object
    Public vag_CAMPES As Object
    Public vag_TXTPES As String
    Public vag_MULPES As Boolean
    ''' <summary>
    ''' This array is unsized, so it is Nothing until a ReDim sizes it.
    ''' </summary>
    Public vag_RETPES() As Integer
    Public vag_TABELA As String
    Public vag_FRMORI As String
    Public vag_MEDNUM As Short
    Public vag_MEDNOM As String
    Public vag_NUMPAC As Integer
    Public vag_NOMPAC As String
    Public vag_NUMAGE As Integer
    ''' <summary>
    ''' As a DateTime this starts at DateTime.MinValue until assigned.
    ''' </summary>
    Public vag_DATAGE As DateTime
    Public vag_HORAGE As String
    Public vag_TIPCON As String
    Public vag_MODCON As Integer
    Public vag_CONNUM As Integer
    Public vag_TXTMSG As String
    Public vag_OPERAC As String
    Public vag_RETORN As Boolean
    Public vag_NUMHIS As Short
    Public vag_NUMCON As Short
    Public vag_NUMREC As Integer
    Public vag_VALREC As Integer
    Public vag_NUMEXA As Integer
    Public vag_NUMREM As Integer
    Public vag_NUMORI As Integer
    Public vag_NUMDIE As Integer
    Public vag_NUMLAU As Integer
    Public vag_NUMANA As Integer
    Public vag_FORCOR As String
    Public vag_PCTCTD As String
    Public vag_IMAGEM As String
    Public vag_TEMCAM As Boolean
    Public vag_LIGCAM As Boolean
    Public vag_EtMarL As Short
    Public vag_EtMarS As Short
    Public vag_EtDisH As Short
    Public vag_EtDisV As Short
    Public vag_EtTLet As Single
    Public vag_EtQtCo As Short
    Public vag_EtQtLi As Short

#End Region

#Region "Dados dos Procedimentos"

    ''' <summary>
    ''' This is a field, not a Const, so it starts at 48 when the module is initialized and can be
    ''' overwritten at run time.
    ''' </summary>
    Public vag_BLOQUE As Integer = 48
    ''' <summary>
    ''' It starts True, unlike the other Booleans in this module that default to False.
    ''' </summary>
    Public vag_ATUALI As Boolean = True
    Public vag_TTLGPD As String
    Public vag_TXLGPD As String
    ''' <summary>
    ''' This array is unsized, so it is Nothing until a ReDim sizes it.
    ''' </summary>
    Public vag_TJLGPD() As String
   Public vag_DTLGPD As DateTime

   '------------------------------------------------------------------------
   'Cancelar
   'Não Realizado
   'Executar
   '-------------------------------------
    Public vag_TDRMED(2) As String
    Public vag_ESTCIV(6) As String
    Public vag_SEXOOO(2) As String
    Public vag_CORRRR(4) As String
    ''' <summary>
    ''' Index 0 of this table and of vag_TPCONC is never assigned, so it stays Nothing; codes 1 to 8
    ''' carry text.
    ''' </summary>
    Public vag_TPCONR(8) As String
    Public vag_TPCONC(8) As String
    ''' <summary>
    ''' Upper bound 2 gives three slots, but mdg_DeclaraVariaveis fills only indexes 0 and 1.
    ''' </summary>
    Public vag_MDCONC(2) As String
    Public vag_TPCOMP(4) As String
    Public vag_STACON(4) As String
    Public vag_STACOM(2) As String
    Public vag_STAREC(1) As String
    Public vag_TPPROC(5) As String
    Public vag_GRUPOU(4) As String
    Public vag_CONREG(11) As String
    Public vag_TABPRO(16) As String
    Public vag_GrauParticipacao(13) As String
    ''' <summary>
    ''' vag_TIPPRO, vag_NUMPRO and vag_VALPRO share upper bound 2, so each has three slots, matching
    ''' the three codes listed on vag_TIPPRO.
    ''' </summary>
    Public vag_NUMDIA(3) As Integer
    Public vag_TIPPRO(2) As Short '0-Receituário, 1-Exame, 2-Receita nova
    Public vag_NUMPRO(2) As Integer
    Public vag_VALPRO(2) As Decimal
    Public vag_MEDICO As Integer
    Public vag_HistoricoGuia As Integer
    Public vag_ArquivoLoteCompleto As String

#End Region

#Region "Outras Variáveis de Sistema"

    ''' <summary>
    ''' The initializer creates one shared HelpProvider, so every form that registers help with it
    ''' uses the same instance.
    ''' </summary>
    Public AjudaProvider As New HelpProvider
    ''' <summary>
    ''' These match the Win32 WS_CHILD and WS_VISIBLE window style bits; combining them with Or
    ''' gives &amp;H50000000, the style of a visible child window.
    ''' </summary>
    Public Const ws_child As Int32 = &H40000000
    ''' <summary>
    ''' Without an As clause the constant takes the type of its literal, Integer, which is the same
    ''' type as the Int32 declared above.
    ''' </summary>
    Public Const ws_visible = &H10000000
    Public vag_Historicos As String
    Public vag_Condutas As String

#End Region

#Region "Atribuições"

   '------------------------------------------------------------------------
   '   Cria Global para Atribuições
   '------------------------------------------------------------------------
   Public Sub mdg_DeclaraVariaveis()

      ' Each call overwrites every slot this sub sets and resets the two filters and both option
      ' flags, so calling it again restores these values. Slots it never sets keep whatever they
      ' held before.
      vag_TDRMED(0) = ""
      vag_TDRMED(1) = "Dr."
      vag_TDRMED(2) = "Dra."

      ' Index 0 holds a placeholder label, so code 0 displays as text rather than Nothing; the
      ' sex, colour and procedure-type tables follow the same pattern.
      vag_ESTCIV(0) = "<nenhuma>"
      vag_ESTCIV(1) = "Solteiro(a)"
      vag_ESTCIV(2) = "Casado(a)"
      vag_ESTCIV(3) = "Viúvo(a)"
      vag_ESTCIV(4) = "Divorciado(a)"
      vag_ESTCIV(5) = "Separado(a)"
      vag_ESTCIV(6) = "Amigado(a)"

      vag_SEXOOO(0) = "<nenhum>"
      vag_SEXOOO(1) = "Masculino"
      vag_SEXOOO(2) = "Feminino"

      vag_CORRRR(0) = "<nenhuma>"
      vag_CORRRR(1) = "Branca"
      vag_CORRRR(2) = "Morena"
      vag_CORRRR(3) = "Negra"
      vag_CORRRR(4) = "Amarela"

      vag_TPCONR(1) = "1a.Vez"
      vag_TPCONR(2) = "Nova"
      vag_TPCONR(3) = "Retorno"
      vag_TPCONR(4) = "Pré-Nat"
      vag_TPCONR(5) = "Pré-Ope"
      vag_TPCONR(6) = "Pós-Ope"
      vag_TPCONR(7) = "Outra"
      vag_TPCONR(8) = "Bloqueado."

      vag_TPCONC(1) = "1a.vez"
      vag_TPCONC(2) = "Nova"
      vag_TPCONC(3) = "Retorno"
      vag_TPCONC(4) = "Pré-Natal"
      vag_TPCONC(5) = "Pré-Operatório"
      vag_TPCONC(6) = "Pós-Operatório"
      vag_TPCONC(7) = "Outra"
      vag_TPCONC(8) = "Bloqueada"

      ' Codes here start at 0, unlike the consultation-type tables above, which begin at 1.
      vag_MDCONC(0) = "Presencial"
      vag_MDCONC(1) = "Tele-Consulta"

      vag_TPCOMP(1) = "Ligação"
      vag_TPCOMP(2) = "Visita"
      vag_TPCOMP(3) = "Cirurgia"
      vag_TPCOMP(4) = "Outros"

      ' vag_STACON, vag_STACOM and vag_STAREC share the same text for codes 0 and 1, and
      ' vag_STACON adds codes up to 4.
      vag_STACON(0) = ""
      vag_STACON(1) = "OK"
      vag_STACON(2) = "NR"
      vag_STACON(3) = "PS"
      vag_STACON(4) = "CC"

      vag_STACOM(0) = ""                 'Statug da Consulta
      vag_STACOM(1) = "OK"
      vag_STACOM(2) = "NR"

      vag_STAREC(0) = ""
      vag_STAREC(1) = "OK"

      vag_TPPROC(0) = "<nenhum>"
      vag_TPPROC(1) = "Consulta"
      vag_TPPROC(2) = "Exame"
      vag_TPPROC(3) = "Trat.Clínico"
      vag_TPPROC(4) = "Trat.Cirúrgico"
      vag_TPPROC(5) = "Anotações"

      vag_GRUPOU(0) = "Nenhum"
      vag_GRUPOU(1) = "Médico(a)"
      vag_GRUPOU(2) = "Secretário(a)"
      vag_GRUPOU(3) = "Administrador(ara)"
      vag_GRUPOU(4) = "Outros"

        vag_CONREG(0) = ""      'Conselhos de Médicos e Profissionais da Área de Saúde
        vag_CONREG(1) = "CRM"
        vag_CONREG(2) = "CREFITO"
        vag_CONREG(3) = "CRFA"
        vag_CONREG(4) = "CRN"
        vag_CONREG(5) = "CRO"
        vag_CONREG(6) = "CRP"
        vag_CONREG(7) = "CRAS"
        vag_CONREG(8) = "COREN"
        vag_CONREG(9) = "CRF"
        vag_CONREG(10) = "CRV"
        vag_CONREG(11) = "OUT"

        ' Unlike the placeholder tables, index 0 here is a real choice, so code 0 is a selectable
        ' value.
        vag_TABPRO(0) = "Outras"
        vag_TABPRO(1) = "AMB 90"
        vag_TABPRO(2) = "AMB 92"
        vag_TABPRO(3) = "AMB 96"
        vag_TABPRO(4) = "Brasíndice"
        vag_TABPRO(5) = "CBHPM"
        vag_TABPRO(6) = "CIEFAS-93"
        vag_TABPRO(7) = "ANS"
        vag_TABPRO(8) = "SUS Ambulatoriais"
        vag_TABPRO(9) = "SUS Hopitalares"
        vag_TABPRO(10) = "SIMPRO"
        vag_TABPRO(11) = "TUNEP"
        vag_TABPRO(12) = "VRPO"
        vag_TABPRO(13) = "ISU"
        vag_TABPRO(14) = "Própria/Particular"
        vag_TABPRO(15) = "THSM"
        vag_TABPRO(16) = "TUSS"

        ' Fourteen entries fill indexes 0 through 13, the full declared range.
        vag_GrauParticipacao(0) = "Cirugião"
        vag_GrauParticipacao(1) = "1º Auxiliar"
        vag_GrauParticipacao(2) = "2º Auxiliar"
        vag_GrauParticipacao(3) = "3º Auxiliar"
        vag_GrauParticipacao(4) = "4º Auxiliar"
        vag_GrauParticipacao(5) = "Instrumentador"
        vag_GrauParticipacao(6) = "Anestesista"
        vag_GrauParticipacao(7) = "Aux.Anestesista"
        vag_GrauParticipacao(8) = "Consultor"
        vag_GrauParticipacao(9) = "Perfusionista"
        vag_GrauParticipacao(10) = "Pediatra na sala do parto"
        vag_GrauParticipacao(11) = "Aux. SAPT"
        vag_GrauParticipacao(12) = "Clínico"
        vag_GrauParticipacao(13) = "Intesivista"

        '------------------------------------------------------------------------
        'Impressao de Consultas
        '-------------------------------------
        vag_FilPacExc = " and TIPMOD <> 2"

        ' Both filters begin with a space and "and", so they can be appended straight after an
        ' existing condition. For example, "WHERE X = 1" & vag_FilPacExcObtCan gives "WHERE X = 1
        ' and OBTPAC = FALSE and CANPAC = FALSE and TIPMOD <> 2". The first filter adds only the
        ' TIPMOD test.
        vag_FilPacExcObtCan = " and OBTPAC = FALSE and CANPAC = FALSE and TIPMOD <> 2"

        ' Resetting both flags here returns them to False on every call, whatever they were set to
        ' since.
        vag_PROOP1 = False
        vag_PROOP2 = False

   End Sub
#End Region

End Module
