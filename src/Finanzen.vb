''' <summary>
''' Shows a patient's payments and open invoices in two grids and books new payments either against
''' an invoice number or as an advance payment. Setting Patientnr reloads the list of active
''' accounts and both grids, and Refresh_Data does the same on demand. Booking a payment adds one
''' row through dbz, saves it and then reloads the grids. Payments and invoices are queried through
''' dbz, while accounts use their own object, dbk.
''' </summary>
Public Class Finanzen
#Region "Deklarationen"
    Dim dbz As New clsDB
    Dim dbk As New clsDB
    Dim spalten As New Tabellenspalte
    Dim m_patientnr As Integer

    Dim Zahlungen As New DataTable
    Dim Offene_Rechnungen As New DataTable
#End Region
#Region "Eigenschaften_Dictionary"
    Public Property Patientnr As Integer
        Get
            Return m_patientnr
        End Get
        Set(ByVal value As Integer)
            m_patientnr = value
            refresh_konto()
            Refresh_Zahlungen()
        End Set
    End Property
#End Region
#Region "Methoden"
    Public Sub Refresh_Zahlungen()
        Try
            dbz.Get_Tabledata("Zahlung", "", dbz.Get_SQL(19), Patientnr.ToString, False, Nothing)
            ' The grid is bound to a copy rather than to dbz's data set, because that data set is
            ' queried again right after this for the open invoices.
            Zahlungen = dbz.dsDaten.Tables(0).Copy
            ' Clearing the data source first makes the grid drop its old binding before the new
            ' table is attached.
            C1Zahlungen.DataSource = Nothing
            C1Zahlungen.DataSource = Zahlungen
            C1Zahlungen.DataMember = dbz.dsDaten.Tables(0).TableName

            dbz.Get_Tabledata("OffeneRechnungen", "", dbz.Get_SQL(22), Patientnr.ToString, False, Nothing)

            Offene_Rechnungen = dbz.dsDaten.Tables(0).Copy
            C1OffeneRechnungen.DataSource = Nothing
            C1OffeneRechnungen.DataSource = Offene_Rechnungen
            C1OffeneRechnungen.DataMember = Offene_Rechnungen.TableName
            spalten.Spaltentitel_aktualisieren(C1OffeneRechnungen, "Offene_Rechnungen", Offene_Rechnungen, True)


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub Refresh_Data()
        refresh_konto()
        Refresh_Zahlungen()
    End Sub

    Public Sub refresh_konto()
        ' Only active accounts are listed. The combo box shows the Konto text and yields nrkonto,
        ' which btnBuchen_Click stores on the payment.
        dbk.Get_Tabledata("Konto", "where aktiv=1", "", "", False, Nothing)
        cbboxKonto.DataSource = dbk.dsDaten.Tables(0)
        cbboxKonto.Displaymember = "Konto"
        cbboxKonto.Valuemember = "nrkonto"
    End Sub
#End Region
#Region "Events"


    Private Sub txtRGNummer_TextChanged(sender As Object, e As EventArgs) Handles txtRGNummer.TextChanged
        ' An invoice number rules out an advance payment, so the box is cleared and locked.
        ' Emptying the field unlocks the box again but leaves it unchecked.
        If txtRGNummer.Text <> "" Then
            Me.chkVorauszahlung.Checked = False
            Me.chkVorauszahlung.Enabled = False
        Else
            Me.chkVorauszahlung.Enabled = True
        End If
    End Sub

    Private Sub btnBuchen_Click(sender As Object, e As EventArgs) Handles btnBuchen.Click
        Dim nr As Integer
        Dim xrow As DataRow
        ' A payment needs either the advance flag or an invoice number. The number itself is not
        ' checked against the open invoices here.
        If chkVorauszahlung.Checked = False And txtRGNummer.Text = "" Then
            MsgBox("Zahlung kann nicht verbucht werden. Entweder als Vorauszahlung oder mit gültiger Rechnungsnummer.", MsgBoxStyle.Exclamation)
        Else
            nr = dbz.Get_DBKey("Zahlung")
            ' The filter on nrzahlung=0 is used only to get the table's columns for NewRow.
            dbz.Get_Tabledata("Zahlung", "where nrzahlung=0", "", "", False, Nothing)
            xrow = dbz.dsDaten.Tables(0).NewRow()
            xrow("nrzahlung") = nr
            If Me.chkVorauszahlung.Checked Then
                ' Advance payments are stored with invoice number 0.
                xrow("nrfaktura") = 0
            Else
                xrow("nrfaktura") = Me.txtRGNummer.Text
            End If
            xrow("vorauszahlung") = Me.chkVorauszahlung.Checked
            xrow("mandant") = 1
            xrow("nrdebitor") = Patientnr
            xrow("betrag") = diBetrag.Value
            xrow("nrkonto") = cbboxKonto.SelectedValue
            xrow("valuta") = dtdatum.Value
            xrow("nrbehandlung") = 0
            xrow("status") = 0
            ' Status becomes 1 for an advance payment and stays 0 for a payment against an
            ' invoice.
            If Me.chkVorauszahlung.Checked Then xrow("status") = 1
            xrow("statusdatum") = Now
            xrow("erstellt_am") = Now
            xrow("mutiert_am") = Now
            xrow("mutierer") = Globals.ActUser
            xrow("aktiv") = True
            dbz.dsDaten.Tables(0).Rows.Add(xrow)
            ' The new row is written first, so the reload that follows shows it.
            dbz.Update_Data()
            Refresh_Zahlungen()
        End If


    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

#End Region

End Class
