' Declares the DataTable and DataView fields that this part of the form class holds, mostly as
' table and view pairs.
Imports EvteRio.Windows.iGridLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_StampeStatiche_Adozionali
    Inherits DevComponents.DotNetBar.OfficeForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private _DtProvinceSwap As DataTable
    Private _DwProvinceSwap As DataView
    Private _DwProvinceCompletoSwap As DataView
    Private _DtEditoriAdozionali As DataTable
    Private _DwEditoriAdozionali As DataView
    Private _DtDisciplineAdozionali As DataTable
    Private _DwDiscplineAdozionali As DataView
    ''' <summary>
    ''' These four fields are Public, so code outside the form can read or replace these tables and
    ''' views directly.
    ''' </summary>
    Public _DtAdozioniLibriSwap As DataTable
    Public _DwAdozioniLibriSwap As DataView
    Public _DwMappaScuolaSwap As DataView
    Public _DtMappaScuolaSwap As DataTable

End Class
