''' <summary>The printout's measured layout: lines that fit the page width, pages that fit its height.</summary>
<Collection("Programa")>
Public Class ImpressoraTests
    Implements IDisposable

    Private ReadOnly Impressora As String = Path.Combine(Path.GetTempPath(), "raltaza-impressora-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Fechar()
        Environment.SetEnvironmentVariable("RALTAZA_IMPRESSORA", Impressora)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("RALTAZA_IMPRESSORA", Nothing)
        If Directory.Exists(Impressora) Then Directory.Delete(Impressora, True)
    End Sub

    ''' <summary>A report (Laudo) whose text doesn't fit on a page goes on to a new page; EndDoc writes
    ''' each page as a PNG file. A long paragraph is broken into lines no wider than the page.</summary>
    <Fact>
    Public Sub Relatorio_TextoQueNaoCabeContinuaEmNovaPagina()
        Iniciar()
        Dim Dia As Date = Today
        Assert.True(mdg_ImprimirRelatorio("LAUDO MÉDICO", "Paciente em bom estado geral.", Dia, 1, 1))
        Assert.Single(Directory.GetFiles(Impressora, "*.png"))
        Dim Paragrafos = String.Join(vbCrLf, Enumerable.Range(1, 60).Select(Function(I) "Parágrafo " & I & " do laudo."))
        Assert.True(mdg_ImprimirRelatorio("LAUDO MÉDICO", Paragrafos, Dia, 1, 1))
        Dim Paginas = Directory.GetFiles(Impressora, "*.png").Length - 1
        Assert.InRange(Paginas, 2, 3)
        Using Pagina = System.Drawing.Image.FromFile(Directory.GetFiles(Impressora, "*.png").Max())
            Assert.True(Pagina.Height > Pagina.Width)
        End Using
        mdg_ConfiguraFonteGeral()
        Dim Longo As String = String.Concat(Enumerable.Repeat("O paciente refere dor lombar há três semanas. ", 12))
        Dim Linhas = mdg_JustificaTextoLinha(Longo, vag_LARPAG)
        Assert.InRange(UBound(Linhas), 4, 12)
        For I = 1 To UBound(Linhas)
            Assert.InRange(printer.TextWidth(Linhas(I)), 0, vag_LARPAG)
        Next
        ' Two links that don't fit side by side: the first line holds the first link alone.
        Dim Links As String = "https://www.exemplo.com.br/laudos/2024/paciente/resultado-do-exame.pdf https://www.exemplo.com.br/laudos/2024/paciente/imagem-do-exame.jpg"
        Assert.True(System.Threading.Tasks.Task.Run(Sub() Linhas = mdg_JustificaTextoLinha(Links, vag_LARPAG)).Wait(10000))
        Assert.Equal(Split(Links), {Trim(Linhas(1)), Linhas(2)})
        ' A last line of one character after a line break is kept.
        Assert.Equal({Nothing, "Fator Rh:", "+"}, mdg_JustificaTextoLinha("Fator Rh:" & vbCrLf & "+", vag_LARPAG))
    End Sub

    ''' <summary>An empty text, or one of spaces only, comes back from mdg_JustificaTexto as it went in.</summary>
    <Fact>
    Public Sub JustificaTexto_TextoVazioVoltaComoVeio()
        Iniciar()
        mdg_ConfiguraFonteGeral()
        Dim Vazio As String = Nothing, Espacos As String = Nothing
        Assert.True(System.Threading.Tasks.Task.Run(Sub()
                                                        Vazio = mdg_JustificaTexto("", 10000)
                                                        Espacos = mdg_JustificaTexto("   ", 10000)
                                                    End Sub).Wait(10000))
        Assert.Equal("", Vazio)
        Assert.Equal("   ", Espacos)
    End Sub

    ''' <summary>The character table (mdg_ImprimirCodigoAscii): ten codes a row, each row on its own line.</summary>
    <Fact>
    Public Sub CodigoAscii_DezCodigosPorLinha()
        Iniciar()
        Responder()
        Dim Inicio As Single = printer.CurrentY
        Assert.True(System.Threading.Tasks.Task.Run(Sub() mdg_ImprimirCodigoAscii()).Wait(10000))
        Assert.Equal(25 * printer.TextHeight("X"), printer.CurrentY - Inicio, 2)
        printer.EndDoc()
        Assert.Contains("6>" & Chr(6) & "7>" & Chr(7), printer.Textos(0))
        Assert.EndsWith("255>" & Chr(255), printer.Textos(0))
    End Sub

End Class
