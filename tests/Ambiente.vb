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
        For Each Nome In {"conreg.mdb", "siscon.mdb", "tabelas.mdb", "Siscon.ini"}
            File.Delete(Path.Combine(Pasta, Nome))
        Next
        Dim BD As String = Pasta
        Do Until Directory.Exists(Path.Combine(BD, "src", "BD"))
            BD = Path.GetDirectoryName(BD)
        Loop
        For Each Nome In {"CONREG", "SISCON", "TABELAS"}
            Dim Sqlite As Process = Process.Start(New ProcessStartInfo("sqlite3", "-bail """ & Path.Combine(Pasta, Nome.ToLower & ".mdb") & """") With {
                .RedirectStandardInput = True, .UseShellExecute = False})
            Sqlite.StandardInput.Write(File.ReadAllText(Path.Combine(BD, "src", "BD", Nome & ".sql")))
            Sqlite.StandardInput.Close()
            Sqlite.WaitForExit()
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

End Module
