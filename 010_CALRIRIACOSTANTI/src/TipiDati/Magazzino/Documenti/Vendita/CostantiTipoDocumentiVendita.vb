Namespace TipiDati.Magazzino.Documenti.Vendita
''' <summary>
''' Codes pair with Descrizione by member name. For example, Fattura_Accompagnatoria is stored as
''' FATIM and shown as Fattura Immediata. Most codes have five characters, but LPM and SCTR are
''' shorter.
''' </summary>
Public Class Codici
    ''' <summary>
    ''' Documento di Vendita
    ''' </summary>
    Public Const DDT_VENDITA = "DDTVE"
    ''' <summary>
    ''' Acconto al banco
    ''' </summary>
    Public Const Ricevuta_Acconto = "RICAC"
    ''' <summary>
    ''' Fattura immediata
    ''' </summary>
    Public Const Fattura_Accompagnatoria = "FATIM"
    ''' <summary>
    ''' Fattura differita
    ''' </summary>
    Public Const Fattura_Differita = "FADIF"
    ''' <summary>
    ''' Lettera di Pre Moneta
    ''' </summary>
    Public Const LPM = "LPM"
    ''' <summary>
    ''' SCONTRINO
    ''' </summary>
    Public Const Scontrino = "SCTR"
End Class
''' <summary>
''' Members mirror Codici one for one, under the same names.
''' </summary>
Public Class Descrizione
    ''' <summary>
    ''' Documento di Vendita
    ''' </summary>
    Public Const DDT_VENDITA = "DDT di Vendita"
    ''' <summary>
    ''' Acconto al banco
    ''' </summary>
    Public Const Ricevuta_Acconto = "Ricevuta Acconto"
    ''' <summary>
    ''' Fattura immediata
    ''' </summary>
    Public Const Fattura_Accompagnatoria = "Fattura Immediata"
    ''' <summary>
    ''' Fattura differita
    ''' </summary>
    Public Const Fattura_Differita = "Fattura Differita"
    ''' <summary>
    ''' Lettera di Pre Moneta
    ''' </summary>
    Public Const LPM = "L.P.M."
    ''' <summary>
    ''' SCONTRINO
    ''' </summary>
    Public Const Scontrino = "SCTR"
End Class
End Namespace
