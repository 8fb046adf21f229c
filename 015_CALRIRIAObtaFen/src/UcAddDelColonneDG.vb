' Lets the user choose visible fields through the CkListCampi checked list, which is backed by the
' XML file named in _XmlFile. PopolaCheckList fills _ListCheck and the list from that file.
' AggiornaListaCampiVisibili rebuilds _ListCheck from the current checks and saves it, so loading
' must run first to create _ListCheck.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid


Public Class UcAddDelColonneDG


    Private _ListCheck As List(Of Array)

    Public _XmlFile As String

    Public Sub PopolaCheckList()
        If _ListCheck IsNot Nothing AndAlso _ListCheck.Count > 0 Then
            _ListCheck.Clear()
        End If

        _ListCheck = CALRIRIA.ObtaFen.XmlFile.Config.ListaCampi.GetListCampi(_XmlFile)

        For ckk = 0 To _ListCheck.Count - 1
            ' Element 1 of each row is the displayed text, and element 2 is converted with CBool
            ' to the initial checked state.
            CkListCampi.Items.Add(_ListCheck(ckk)(1), CBool(_ListCheck(ckk)(2)))

        Next

    End Sub
    Public Sub AggiornaListaCampiVisibili()
        If _ListCheck IsNot Nothing AndAlso _ListCheck.Count > 0 Then
            _ListCheck.Clear()
        End If
        For ih = 0 To CkListCampi.Items.Count - 1

            Dim ckk1 As Object = CkListCampi.Items(ih)
            ' Each saved row holds an empty first slot, the checked state as "TRUE" or "FALSE",
            ' and the item text.
            Dim el() As String = {"", CkListCampi.GetItemChecked(ih).ToString.ToUpper, CkListCampi.GetItemText(ckk1)}
            _ListCheck.Add(el)
        Next
        CALRIRIA.ObtaFen.XmlFile.Config.ListaCampi.SetListCampi(_XmlFile, _ListCheck)

        MessageBox.Show("Aggiornamento effettuato con successo!", "Aggiorna Campi!", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub


End Class
