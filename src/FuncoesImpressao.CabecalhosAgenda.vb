' Prints the column headers of the agenda reports through the VB6-compatible Printer object. Each
' header routine sets the title font, prints a centred title, switches to a smaller Arial body
' font, then draws column labels between two ruled lines. Column positions are multiples of the
' module-level TamCar, which each header recomputes from the body font just set. The Inicializa
' routines set Controle and prepare the printer, so they are called before any header on the same
' page.
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Windows.Forms

Partial Module FuncoesImpressao

    Public Sub mdg_InicializaAgendaMedica(ByRef MedNum, ByRef DATAGE)

        ' Controle is set to True before the printer is prepared; the secretary setup does the
        ' same.
        Controle = True
        mdg_InicializaImpressora(9, True, 15, 15, 10, 10)
        mdg_ConfiguraFonteTitulo()
        ' MedNum indexes vag_NOMMED, so it must be a valid index into that array.
        mdg_ImprimeCentro(vag_NOMMED(MedNum))
        mdg_ImprimeCentro("Data: " & DATAGE)
        ' Print with no argument ends the current line, leaving a blank line before the first
        ' header.
        printer.Print()
    End Sub

    Public Sub mdg_ImprimeCabecalhoConsultas(ByRef AGERES)

        mdg_ConfiguraFonteTitulo()
        mdg_ImprimeCentro("Agenda de Consultas")
        mdg_ConfiguraFonte("Arial", 9, False, False, False, False, 0)

        TamCar = (printer.FontSize / 72) * 1440
        ' The column unit is the width of the digit zero in the body font, in the printer's scale
        ' units, so columns shift when the font size changes. If "0" measures 100 units, Paciente
        ' starts at 1800.
        TamCar = printer.TextWidth("0")

        mdg_ImprimeLinha()

        ' Write leaves the print position on the same line, so each CurrentX assignment places the
        ' next label on that line.
        printer.CurrentX = TamCar * 0
        printer.Write("Hora")

        ' A fractional multiple is allowed: 5.5 places Tipo five and a half zero-widths in.
        printer.CurrentX = TamCar * 5.5
        printer.Write("Tipo")

        printer.CurrentX = TamCar * 15
        printer.Write("M")

        printer.CurrentX = TamCar * 18
        printer.Write("Paciente")

        ' Only when AGERES is 0 are the Telefone, Convênio and Sts columns printed; any other
        ' value ends the line right after Paciente.
        If AGERES = 0 Then

            printer.CurrentX = TamCar * 64
            printer.Write("Telefone")

            printer.CurrentX = TamCar * 83
            printer.Write("Convênio")

            printer.CurrentX = TamCar * 105
            ' Print, unlike Write, ends the line so the ruled line below starts fresh.
            printer.Print("Sts")
        Else

            printer.Print(" ")
        End If

        mdg_ImprimeLinha()

    End Sub

    Public Sub mdg_ImprimeCabecalhoEsperas()
        mdg_ConfiguraFonteTitulo()
        mdg_ImprimeCentro("Agenda de Esperas")
        mdg_ConfiguraFonte("Arial", 8.5, False, False, False, False, 0)

        TamCar = (printer.FontSize / 72) * 1440
        TamCar = printer.TextWidth("0")

        mdg_ImprimeLinha()

        printer.CurrentX = TamCar * 0
        printer.Write("Data")

        printer.CurrentX = TamCar * 10
        printer.Write("Tipo")

        printer.CurrentX = TamCar * 15
        printer.Write("Paciente / Observação")

        printer.CurrentX = TamCar * 65
        printer.Write("Telefone")

        printer.CurrentX = TamCar * 86
        printer.Print("Convênio")

        mdg_ImprimeLinha()

    End Sub

    Public Sub mdg_ImprimeCabecalhoCompromissos()
        mdg_ConfiguraFonteTitulo()
        mdg_ImprimeCentro("Agenda de Compromissos")
        mdg_ConfiguraFonte("Arial", 9, False, False, False, False, 0)

        TamCar = (printer.FontSize / 72) * 1440
        TamCar = printer.TextWidth("0")

        mdg_ImprimeLinha()

        printer.CurrentX = TamCar * 0
        printer.Write("Hora")

        printer.CurrentX = TamCar * 6
        printer.Write("Tipo")

        printer.CurrentX = TamCar * 15
        printer.Write("Paciente")

        printer.CurrentX = TamCar * 60
        printer.Write("Telefone")

        printer.CurrentX = TamCar * 91
        printer.Print("Status")

        mdg_ImprimeLinha()

    End Sub

    Public Sub mdg_ImprimeCabecalhoRecados()
        mdg_ConfiguraFonteTitulo()
        mdg_ImprimeCentro("Agenda de Recados")
        mdg_ConfiguraFonte("Arial", 8.5, False, False, False, False, 0)

        TamCar = (printer.FontSize / 72) * 1440
        TamCar = printer.TextWidth("0")

        mdg_ImprimeLinha()

        printer.CurrentX = TamCar * 0
        printer.Write("De")

        printer.CurrentX = TamCar * 13
        printer.Write("Recado")

        printer.CurrentX = TamCar * 94
        printer.Write("Sts")

        printer.CurrentX = TamCar * 98
        printer.Print("Data/Hora Origem")

        mdg_ImprimeLinha()

    End Sub

    Public Sub mdg_InicializaAgendaSecretaria()

        Controle = True
        ' Uses the same printer settings as the doctor agenda but prints no doctor name or date.
        mdg_InicializaImpressora(9, True, 15, 15, 10, 10)

    End Sub

    Public Sub mdg_ImprimeCabecalhoSecretarias()

        mdg_ConfiguraFonteTitulo()
        mdg_ImprimeCentro("Secretarias(os)")
        mdg_ImprimeCentro("Agenda de Recados/Compromissos")
        mdg_ConfiguraFonte("Arial", 8.5, False, False, False, False, 0)

        TamCar = (printer.FontSize / 72) * 1440
        TamCar = printer.TextWidth("0")

        mdg_ImprimeLinha()

        printer.CurrentX = TamCar * 0
        printer.Write("De")

        printer.CurrentX = TamCar * 13
        printer.Write("Para")

        printer.CurrentX = TamCar * 27
        printer.Write("Recado")

        ' Sts and Data/Hora Origem use the same offsets as the Recados header, so both layouts
        ' align.
        printer.CurrentX = TamCar * 94
        printer.Write("Sts")

        printer.CurrentX = TamCar * 98
        printer.Print("Data/Hora Origem")

        mdg_ImprimeLinha()

    End Sub

End Module
