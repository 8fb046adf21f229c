' Declares part of a designer-generated form class based on OfficeForm, holding the lookup
' editors, wait manager and the entity and table fields that the class's code shares. The entity
' fields hold single records, while the DataTable and DataView fields hold list data.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports CALRIRIA.COSTANTI1
Imports CALRIRIA.DATABASE.Mapping.CMS.DIZ
Imports CALRIRIA.DATABASE.Mapping.DATI
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.ENTITA

Imports CALRIRIA.DATABASE.Mapping.OVH
Imports DevExpress.XtraEditors.Repository
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Anagrafica_Add
    Inherits OfficeForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
    ''' <summary>
    ''' A SearchLookUpEdit shows its drop-down list through a GridView, so the GridView fields are
    ''' declared alongside these editors.
    ''' </summary>
    Friend WithEvents SLE_Cattedra As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SLE_Presidenza As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView

    Private _cDocente As TBL_DOCENTE
    Private _cDocenteOrario As TBL_DOCENTEORARIO
    ''' <summary>
    ''' This is fully qualified because the imported DATI.TBL namespace already supplies the
    ''' TBL_DOCENTEORARIO used just above.
    ''' </summary>
    Private _cDocenteOrarioRemoto As CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO
    Private _cTitoloDocenti As DIZ_TITOLIDOCENTI
    Private _cGruppiMaterie As TBL_MaterieMinisteriali

    'DESCRIZIONE DOCENTI
    Private dtTitoloDocenti As DataTable

    'DESCRIZIONE MATERIE DOCENTI
    Private DtMaterieMinisteriali As DataTable

    'MAPPA DOCENTI
    Private DtMappaDocente As DataTable
    ''' <summary>
    ''' A DataView gives a sorted or filtered window over a DataTable's rows without holding rows of
    ''' its own.
    ''' </summary>
    Private DwMappaDocente As DataView

    'CLASSI DOCENTE
    Private DtClassiDocente As DataTable

    Private DwProvince As DataView


End Class
