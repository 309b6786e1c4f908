' Shows the billing services of one treatment and lets the user add, view and delete them. Setting
' Behandlungnr or Dentotar runs load_data, which builds the tariff tree and the package list from
' the shared IntTables tables and then calls Load_Tarif to fill lbtarif1 for the selected tree
' node. Picking an entry writes its number to txtPosition, and txtPosition_TextChanged looks up
' points or a fixed franc amount. DIPunkte_ValueChanged keeps txtTotal current, and
' Leistung_Einfuegen writes a new Leistung row through its own clsDB. refresh_leistungen then
' reloads the grid through ldb and fires Leistung_Changed with the sum from calc_Leistungstotal.
' Whenever Dentotar is set and the selected node's DataKey has fewer than three characters, every
' step reads the Dentotar table instead of Tarif.
Imports DevComponents.AdvTree
Imports C1.Win.C1TrueDBGrid

Public Class Leistungen

    ''' <summary>
    ''' Used by the tariff loaders and for the SQL text given to the treater comboboxes; the insert
    ''' methods declare their own local clsDB instead.
    ''' </summary>
    Dim db As New clsDB
    Private m_behandlungnr As Integer
    Private m_dentotar As Boolean = False
    Private m_Behandlungsstatus As Integer
    ''' <summary>
    ''' Chooses which points column a lookup reads. The field m_taxpunkte starts at 0, which matches
    ''' no member, so until TaxPunkte is set no Select Case branch fires and the points field keeps
    ''' its previous value.
    ''' </summary>
    Enum Taxpunkttyp
        Privat = 1
        Suva = 2
        Minmal = 3
        Maximal = 4
        Dentotar = 5
    End Enum
    Private m_taxpunkte As Taxpunkttyp
    ''' <summary>
    ''' 0 sorts the tariff list by Nr_Bez ascending; any other value sorts it descending.
    ''' </summary>
    Private intSort As Integer = 0
    Private m_frankenwert As Double
    Private m_behandler As Integer
    ''' <summary>
    ''' Shared event hub: receives Total_Berechnet and carries Leistung_Changed out to other
    ''' listeners.
    ''' </summary>
    Private WithEvents evh As Generic_Event_Handler = Globals.EVH

    ''' <summary>
    ''' Holds the Leistung rows shown in C1Leistungen; calc_Leistungstotal sums the same table, and
    ''' the delete and recalc code work through it.
    ''' </summary>
    Private ldb As New clsDB
    Private spalten As New Tabellenspalte

    ''' <summary>
    ''' Setting the number rebuilds the tree and lists through load_data. The grid is only reloaded
    ''' when refresh_leistungen runs.
    ''' </summary>
    Public Property Behandlungnr() As Integer
        Get
            Return m_behandlungnr
        End Get
        Set(ByVal value As Integer)
            m_behandlungnr = value
            load_data()
        End Set
    End Property
    ''' <summary>
    ''' Setting it rebuilds the tree, so assigning both Behandlungnr and Dentotar runs load_data
    ''' twice.
    ''' </summary>
    Public Property Dentotar() As Boolean
        Get
            Return m_dentotar
        End Get
        Set(ByVal value As Boolean)
            m_dentotar = value
            load_data()
        End Set
    End Property

    ''' <summary>
    ''' Only statuses 1 and 4 leave editing on. Any other value locks the detail and tariff groups
    ''' and the edit and delete menu items, and C1Leistungen_DoubleClick then opens details
    ''' read-only.
    ''' </summary>
    Public Property Behandlungsstatus() As Integer
        Get
            Return m_Behandlungsstatus
        End Get
        Set(ByVal value As Integer)
            m_Behandlungsstatus = value
            Select Case value
                Case 1, 4 'offen (Neu und am bearbeiten
                    Me.grpLeistungsdetails.Enabled = True
                    Me.GrpTarif.Enabled = True
                    Me.BearbeitenToolStripMenuItem.Enabled = True
                    Me.LöschenToolStripMenuItem.Enabled = True
                Case Else
                    Me.grpLeistungsdetails.Enabled = False
                    Me.GrpTarif.Enabled = False
                    Me.BearbeitenToolStripMenuItem.Enabled = False
                    Me.LöschenToolStripMenuItem.Enabled = False
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Read only during a lookup or a package insert; changing it does not alter rows already
    ''' stored.
    ''' </summary>
    Property TaxPunkte() As Taxpunkttyp
        Get
            Return m_taxpunkte
        End Get
        Set(ByVal value As Taxpunkttyp)
            m_taxpunkte = value
        End Set
    End Property

    ''' <summary>
    ''' Also written into diwert, whose ValueChanged handler recomputes txtTotal. Recalc_Leistungen
    ''' applies it to the stored rows that have no fixed amount.
    ''' </summary>
    Property Frankenwert() As Double
        Get
            Return m_frankenwert
        End Get
        Set(ByVal value As Double)
            m_frankenwert = value
            diwert.Value = value
        End Set
    End Property

    ''' <summary>
    ''' Fallback treater put into cbboxnrbehandler when no valid treater is selected; package
    ''' inserts always use it.
    ''' </summary>
    Property behandler() As Integer
        Get
            Return m_behandler
        End Get
        Set(ByVal value As Integer)
            m_behandler = value
        End Set

    End Property

    ''' <summary>
    ''' Any exception, including one from an empty table, is shown in a message box, and the steps
    ''' after the failing line do not run.
    ''' </summary>
    Public Sub load_data()
        Try
            db.Get_Tarife()
            TreeTarifGruppen.Nodes.Clear()
            If Dentotar Then
                For Each Row As DataRow In IntTables.Inttables.Tables("Tarife").Rows
                    ' Names are trimmed before matching here, while the non-Dentotar branch below
                    ' compares them untrimmed.
                    Select Case Trim(Row("Bezeichnung"))
                        Case "Dentotar"
                            Dim parentNode As New Node
                            parentNode.Text = Row("Bezeichnung")
                            Me.TreeTarifGruppen.Nodes.Add(parentNode)
                            Dim strSort1 As String = "KapitelNrNeu"
                            'build a dataview
                            Dim dv As New DataView(IntTables.Inttables.Tables("dentotar"), "Level=1 and KapitelNrNeu<>'00'", strSort1, DataViewRowState.CurrentRows)
                            Dim DRV As DataRowView
                            Dim DR As DataRow

                            'Loop through the rows in this DataView
                            For Each DRV In dv
                                DR = DRV.Row
                                Dim childNode As New Node
                                childNode.Text = DR("Leistungd")
                                childNode.DataKey = DR("KapitelnrNeu")
                                childNode.Tag = DR("KapitelLeistung")
                                parentNode.Nodes.Add(childNode)
                            Next

                        ' This tariff name gets no node at all in Dentotar mode.
                        Case "SSO-Tarif 01.04.1994"
                        Case Else
                            Dim parentNode As New Node
                            parentNode.Text = Row("bezeichnung")
                            ' DataKey and Tag hold the tariff's number range; Load_Tarif later
                            ' filters Tarif on SSO_Nummer between them.
                            parentNode.DataKey = Row("nummervon")
                            parentNode.Tag = Row("nummerbis")
                            Me.TreeTarifGruppen.Nodes.Add(parentNode)

                            For Each drTarifgruppe As DataRow In IntTables.Inttables.Tables("tarifgrp").Rows
                                ' A tariff group belongs to this tariff when its range lies inside
                                ' the tariff's range. The bounds are compared as text, character
                                ' by character, so for example "200" counts as greater than
                                ' "1000".
                                If drTarifgruppe("tarifvon").ToString >= parentNode.DataKey.ToString And drTarifgruppe("tarifbis").ToString <= parentNode.Tag.ToString Then
                                    Dim childNode As New Node
                                    childNode.Text = drTarifgruppe("tarifgruppe")
                                    childNode.DataKey = drTarifgruppe("tarifvon")
                                    childNode.Tag = drTarifgruppe("tarifbis")
                                    parentNode.Nodes.Add(childNode)
                                End If
                            Next

                    End Select

                Next
                Me.lbPakete.DataSource = Nothing
                Me.lbPakete.Items.Clear()
                Me.lbPakete.DataSource = IntTables.Inttables.Tables("Tarpaket")
                Me.lbPakete.DisplayMember = "Paketbezeichnung"
                Me.lbPakete.ValueMember = "nrpaket"
                ' Throws when Tarpaket has no rows; the outer Catch then reports it and the tree
                ' selection, the combobox setup and Load_Tarif are skipped.
                Me.lbPakete.SelectedIndex = 0
                ' Selecting the first top-level node gives Load_Tarif and the Dentotar checks a
                ' SelectedNode to read.
                Me.TreeTarifGruppen.SelectedNode = Me.TreeTarifGruppen.Nodes.Item(0)
                Me.cbboxnrbehandler.Dataselection = db.Get_SQL(2)
                Me.cbboxnrbehandler.TableAlias = "Behandler_BH"
                Me.cbboxnrbehandler.Table = "Behandler"
                Me.cbboxnrbehandler.Displaymember = "Name"
                Me.cbboxnrbehandler.Valuemember = "nrprivat"
                Load_Tarif()

            Else
                For Each Row As DataRow In IntTables.Inttables.Tables("Tarife").Rows
                    ' Every tariff except the one named exactly "Dentotar" gets a node with its
                    ' tariff groups, including the name skipped in the other branch.
                    If Row("Bezeichnung") <> "Dentotar" Then
                        Dim parentNode As New Node
                        parentNode.Text = Row("bezeichnung")
                        parentNode.DataKey = Row("nummervon")
                        parentNode.Tag = Row("nummerbis")
                        Me.TreeTarifGruppen.Nodes.Add(parentNode)
                        For Each drTarifgruppe As DataRow In IntTables.Inttables.Tables("tarifgrp").Rows
                            If drTarifgruppe("tarifvon").ToString >= parentNode.DataKey.ToString And drTarifgruppe("tarifbis").ToString <= parentNode.Tag.ToString Then
                                Dim childNode As New Node
                                childNode.Text = drTarifgruppe("tarifgruppe")
                                childNode.DataKey = drTarifgruppe("tarifvon")
                                childNode.Tag = drTarifgruppe("tarifbis")
                                parentNode.Nodes.Add(childNode)
                            End If
                        Next
                    End If
                Next

                Me.lbPakete.DataSource = Nothing
                Me.lbPakete.Items.Clear()
                Me.lbPakete.DataSource = IntTables.Inttables.Tables("Tarpaket")
                Me.lbPakete.DisplayMember = "Paketbezeichnung"
                Me.lbPakete.ValueMember = "nrpaket"
                Me.lbPakete.SelectedIndex = 0
                Me.TreeTarifGruppen.SelectedNode = Me.TreeTarifGruppen.Nodes.Item(0)
                Me.cbboxnrbehandler.Dataselection = db.Get_SQL(2)
                Me.cbboxnrbehandler.TableAlias = "Behandler_BH"
                Me.cbboxnrbehandler.Table = "Behandler"
                Me.cbboxnrbehandler.Displaymember = "Name"
                Me.cbboxnrbehandler.Valuemember = "nrprivat"
                Load_Tarif()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' With the Dentotar check true, level-3 services are listed whose chapter number starts with
    ''' the node's DataKey; DataKey "04", for example, gives KapitelNrNeu like '04%'. Exit Sub then
    ''' skips the Tarif listing. If that branch throws, the message is shown and control falls
    ''' through to the Tarif listing.
    ''' </summary>
    Sub Load_Tarif()
        If Dentotar And Len(TreeTarifGruppen.SelectedNode.DataKeyString) < 3 Then 'Dentotar? -> Leistungen laden
            Try
                Dim strSort As String = "leistungnrneu, leistungd"
                Dim strfilter As String = "Level=3 and Kapitelleistung='Lei' and KapitelNrNeu like '" & TreeTarifGruppen.SelectedNode.DataKeyString & "%'"
                Dim newdvdentotar As New DataView(IntTables.Inttables.Tables("dentotar"), strfilter, strSort, DataViewRowState.CurrentRows)
                'Leistungsliste laden
                Me.lbtarif1.DataSource = Nothing
                Me.lbtarif1.DataSource = newdvdentotar
                Me.lbtarif1.DisplayMember = "nr_bez"
                Me.lbtarif1.ValueMember = "LeistungNrNeu"
                Exit Sub
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If
        db.Get_Tarif()
        Try
            Dim empSort As String = ""
            If intSort = 0 Then
                empSort = "Nr_Bez asc"
            Else
                empSort = "Nr_Bez desc"
            End If
            ' The bounds are inserted without quotes, so SSO_Nummer is compared numerically:
            ' DataKey 100 and Tag 199 give "SSO_Nummer >=100 and SSO_Nummer <=199". If building
            ' the view throws, the empty Catch leaves the list showing its previous content.
            Dim dvtarif As New DataView(IntTables.Inttables.Tables("Tarif"), "SSO_Nummer >=" & TreeTarifGruppen.SelectedNode.DataKeyString & " and SSO_Nummer <=" & TreeTarifGruppen.SelectedNode.TagString, empSort, DataViewRowState.CurrentRows)
            Me.lbtarif1.DataSource = Nothing
            Me.lbtarif1.DataSource = dvtarif
            Me.lbtarif1.DisplayMember = "nr_Bez"
            Me.lbtarif1.ValueMember = "nrtarif"
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reloads the tariff list for the current node and sort order.
    ''' </summary>
    Private Sub lbtarif_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Load_Tarif()
    End Sub

    Private Sub tsUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsUp.Click
        intSort = 0
        Load_Tarif()
    End Sub

    Private Sub tsDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsDown.Click
        intSort = 1
        Load_Tarif()
    End Sub

    Private Sub txtfilter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtfilter.KeyDown
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub

    ''' <summary>
    ''' Any key but Enter refilters the list on the whole table, ignoring the selected tree node.
    ''' Single quotes are doubled so that typed text such as O'B becomes like '%O''B%' and does not
    ''' break the filter.
    ''' </summary>
    Private Sub txtfilter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtfilter.KeyUp
        If Dentotar And Len(TreeTarifGruppen.SelectedNode.DataKeyString) < 3 Then 'Dentotar? -> Leistungen laden
            If e.KeyCode <> Keys.Enter Then
                Me.lbtarif1.DataSource = Nothing
                ' The view covers every row of the Dentotar table, not only level-3 services, and
                ' always sorts by leistungnrneu, whatever intSort holds.
                Dim newdvdentotar As New DataView(IntTables.Inttables.Tables("Dentotar"), "", "leistungnrneu", DataViewRowState.CurrentRows)
                newdvdentotar.RowFilter = "nr_bez  like '%" & txtfilter.Text.Replace("'", "''") & "%'"
                'Leistungsliste laden

                Me.lbtarif1.DataSource = newdvdentotar
                Me.lbtarif1.DisplayMember = "nr_bez"
                Me.lbtarif1.ValueMember = "LeistungNrNeu"
            End If

        Else
            'debers. nach Tarif
            If e.KeyCode <> Keys.Enter Then
                Me.lbtarif1.DataSource = Nothing
                Dim empSort As String = ""
                If intSort = 0 Then
                    empSort = "Nr_Bez asc"
                Else
                    empSort = "Nr_Bez desc"
                End If
                Dim dvtarif As New DataView(IntTables.Inttables.Tables("Tarif"), "", empSort, DataViewRowState.CurrentRows)
                dvtarif.RowFilter = "NR_BEZ like '%" & txtfilter.Text.Replace("'", "''") & "%'"
                Me.lbtarif1.DataSource = dvtarif
                Me.lbtarif1.DisplayMember = "nr_Bez"
                Me.lbtarif1.ValueMember = "nrtarif"
            Else
                'Leistung erfassen
                Try
                    ' Enter with exactly one item selected behaves like a click and then a
                    ' double-click, so the selected tariff is looked up and inserted at once.
                    ' Enter does nothing in Dentotar mode.
                    If Me.lbtarif1.SelectedItems.Count = 1 Then
                        lbtarif1_ItemClick(sender, e)
                        lbtarif1_ItemDoubleClick(sender, e)
                        txtfilter.SelectAll()
                    End If
                Catch ex As Exception
                    ' The error is shown and the filter text is selected so the next keystroke
                    ' replaces it.
                    MsgBox(ex.Message)
                    txtfilter.SelectAll()
                End Try

            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the detail fields for the selected entry. In Dentotar mode the list value is already
    ''' the service number. In Tarif mode the value is nrtarif, and its sso_nummer is looked up
    ''' first; only the first match is used.
    ''' </summary>
    Private Sub lbtarif1_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbtarif1.ItemClick
        Dim dvtarif As DataView
        If Dentotar And Len(TreeTarifGruppen.SelectedNode.DataKeyString) < 3 Then 'Dentotar? -> Leistungen laden

            Me.txtPosition.Text = Me.lbtarif1.SelectedValue.ToString
            txtPosition_TextChanged(sender, e)

        Else

            dvtarif = New DataView(IntTables.Inttables.Tables("Tarif"), "nrtarif=" & Me.lbtarif1.SelectedValue.ToString, "", DataViewRowState.CurrentRows)
            For Each DRV As DataRowView In dvtarif
                Me.txtPosition.Text = DRV("sso_nummer").ToString
                txtPosition_TextChanged(sender, e)
                Exit Sub
            Next
        End If
    End Sub

    ''' <summary>
    ''' Like ItemClick, but the filled fields are then inserted as a new service through
    ''' BtnInsertLeistung_Click. When no row matches, nothing is inserted.
    ''' </summary>
    Private Sub lbtarif1_ItemDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbtarif1.ItemDoubleClick
        Dim dvtarif As DataView
        If Dentotar And Len(TreeTarifGruppen.SelectedNode.DataKeyString) < 3 Then 'Dentotar? -> Leistungen laden

            dvtarif = New DataView(IntTables.Inttables.Tables("Dentotar"), "Leistungnrneu='" & Me.lbtarif1.SelectedValue.ToString & "'", "", DataViewRowState.CurrentRows)
            For Each DRV As DataRowView In dvtarif
                Me.txtPosition.Text = DRV("Leistungnrneu").ToString
                txtPosition_TextChanged(sender, e)
                Call BtnInsertLeistung_Click(sender, e)
                Exit Sub
            Next
        Else

            dvtarif = New DataView(IntTables.Inttables.Tables("Tarif"), "nrtarif=" & Me.lbtarif1.SelectedValue.ToString, "", DataViewRowState.CurrentRows)
            For Each DRV As DataRowView In dvtarif
                Me.txtPosition.Text = DRV("sso_nummer").ToString
                txtPosition_TextChanged(sender, e)
                Call BtnInsertLeistung_Click(sender, e)
                Exit Sub
            Next
        End If
    End Sub
    ''' <summary>
    ''' Handles Leave, not TextChanged, and is also called directly after the list and key handlers
    ''' set txtPosition.
    ''' </summary>
    Private Sub txtPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPosition.Leave

        ' A picker still holding the time-only value CDate("00:00:00") is set to the current date
        ' and time before any row can take that date.
        If Me.dtdatum.Value = CDate("00:00:00") Then
            Me.dtdatum.Value = Now()
        End If

        'Behandler prüfen bzw. gegebenenfalls zuordnen
        Try
            ' A selection below 1 falls back to behandler. So does a selection that cannot be
            ' compared with 1 and throws.
            If Me.cbboxnrbehandler.SelectedValue < 1 Then
                Me.cbboxnrbehandler.SelectedValue = behandler
            End If
        Catch ex As Exception
            Me.cbboxnrbehandler.SelectedValue = behandler
        End Try

        If Dentotar And Len(TreeTarifGruppen.SelectedNode.DataKeyString) < 3 Then 'Dentotar? -> Leistungen laden

            Dim strSort As String = ""
            Dim strfilter As String = "LeistungnrNeu='" & txtPosition.Text & "'"
            Dim dvdentotar As New DataView(IntTables.Inttables.Tables("Dentotar"), strfilter, strSort, DataViewRowState.CurrentRows)
            Dim DRV As DataRowView
            ' An unknown position leaves the fields as they are.
            If dvdentotar.Count = 0 Then Exit Sub
            DRV = dvdentotar.Item(0) ' suche über nummer die Leistung

            ' Points are set only when the billing unit is "TP". For other units DIPunkte keeps
            ' its earlier value.
            If DRV("Abrechnungseinheit") = "TP" Then
                Select Case Me.TaxPunkte
                    Case Taxpunkttyp.Maximal
                        Me.DIPunkte.Value = DRV("pp_max")
                    Case Taxpunkttyp.Minmal
                        Me.DIPunkte.Value = DRV("pp_min")
                    Case Taxpunkttyp.Privat
                        Me.DIPunkte.Value = DRV("pp_privat")
                    Case Taxpunkttyp.Suva
                        Me.DIPunkte.Value = DRV("Taxpunkte_UV_MV_IV")
                    Case Taxpunkttyp.Dentotar
                        Me.DIPunkte.Value = DRV("Taxpunkte_UV_MV_IV")
                End Select
            End If
            Me.DIMenge.Text = 1
            ' The value per point is 1 here, so the total equals points times quantity: 12 points
            ' × 1 × 1 gives 12.00.
            Me.diwert.Text = 1
            DIPunkte.Enabled = True
            Me.txtBezD.Text = DRV("LeistungD")
        Else

            'Taxpunkte suchen (an empty or non-numeric position reads as 0, which no tariff has)
            Dim dvTarif As New DataView(IntTables.Inttables.Tables("Tarif"), "sso_nummer=" & Val(Me.txtPosition.Text), "", DataViewRowState.CurrentRows)
            Dim DRV As DataRowView

            For Each DRV In dvTarif
                'wenn kein Frankenwert eingetragen ist
                If DRV("Frankenbetrag") < 0.1 Then
                    Select Case Me.TaxPunkte
                        Case Taxpunkttyp.Maximal
                            Me.DIPunkte.Value = DRV("maximaltarif")
                        Case Taxpunkttyp.Minmal
                            Me.DIPunkte.Value = DRV("minimaltarif")
                        Case Taxpunkttyp.Privat
                            Me.DIPunkte.Value = DRV("privattarif")
                        Case Taxpunkttyp.Suva
                            Me.DIPunkte.Value = DRV("suvatarif")
                        Case Taxpunkttyp.Dentotar
                            Me.DIPunkte.Value = DRV("Taxpunkte_UV_MV_IV")

                    End Select
                    Me.DIMenge.Text = 1
                    Me.diwert.Text = Me.Frankenwert
                    DIPunkte.Enabled = True
                    Me.txtBezD.Text = DRV("BezD")

                Else
                    ' With points at 0, DIPunkte_ValueChanged computes quantity × amount, so 1 ×
                    ' 45.50 gives 45.50. The disabled points field later marks the stored row as
                    ' absolut=1.
                    Me.DIPunkte.Value = 0
                    DIPunkte.Enabled = False
                    Me.DIMenge.Value = 1
                    Me.diwert.Value = DRV("Frankenbetrag")
                    Me.txtBezD.Text = DRV("BezD")
                End If
                Exit Sub
            Next

        End If

    End Sub

    ''' <summary>
    ''' Handles changes to points, quantity and value. When points are 0 or less, only quantity ×
    ''' value is used. Example: 20 points × 2 × 0.95 gives 38.00. Conversion errors are swallowed
    ''' and the previous total stays. The formatted text is what a manual insert stores as the
    ''' total.
    ''' </summary>
    Private Sub DIPunkte_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DIPunkte.ValueChanged, DIMenge.ValueChanged, diwert.ValueChanged
        Try
            If Me.DIPunkte.Value > 0 Then
                Dim x As Double = Me.DIPunkte.Value * Me.DIMenge.Value * Me.diwert.Value
                Me.txtTotal.Text = x.ToString("N2")
            Else
                Dim x As Double = Me.DIMenge.Value * Me.diwert.Value
                Me.txtTotal.Text = x.ToString("N2")
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Called with the default arguments, so the row comes from the form fields.
    ''' </summary>
    Private Sub BtnInsertLeistung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInsertLeistung.Click
        Call Leistung_Einfuegen()
    End Sub

    ''' <summary>
    ''' Enter in any of the five detail fields inserts the service. From txtPosition the lookup runs
    ''' first, because Leave has not fired yet. Focus then returns to txtPosition with its text
    ''' selected for the next entry.
    ''' </summary>
    Private Sub diwert_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBezD.KeyDown, diwert.KeyDown, DIPunkte.KeyDown, DIMenge.KeyDown, txtPosition.KeyDown
        If e.KeyCode = Keys.Enter Then
            If sender.name = "txtPosition" Then txtPosition_TextChanged(sender, e)
            Leistung_Einfuegen()
            Me.txtPosition.Focus()
            Me.txtPosition.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Inserts a Dentotar service row. Item(0) throws when no row matches, and nothing is written.
    ''' </summary>
    Sub Leistung_Einfuegen_Dentotar(ByVal SSONummer As String, ByVal anzahl As Integer)
        Dim strSort As String = ""
        Dim strfilter As String = "LeistungNrNeu='" & txtPosition.Text & "'"
        Dim dvdentotar As DataView

        ' An empty SSONummer means manual entry from the form fields. A non-empty SSONummer, a
        ' package position, is looked up as LeistungNrNeu.
        If SSONummer = "" Then
            dvdentotar = New DataView(IntTables.Inttables.Tables("Dentotar"), strfilter, strSort, DataViewRowState.CurrentRows)
        Else
            strfilter = "LeistungNrNeu='" & SSONummer & "'"
            dvdentotar = New DataView(IntTables.Inttables.Tables("Dentotar"), strfilter, strSort, DataViewRowState.CurrentRows)
        End If

        Dim DRV As DataRowView

        'Leistungsliste laden
        DRV = dvdentotar.Item(0) ' suche über nummer die Leistung

        'Leistung initialisieren

        Dim db As New clsDB
        Dim dr As DataRow

        ' The key from Get_DBKey goes into the first column of the new row.
        Dim maxid As Integer = db.Get_DBKey("Leistung")
        ' The local clsDB shadows the field db, so this insert never touches the table in ldb
        ' behind the grid.
        db.Get_Tabledata("Leistung", " where nrleistung=0", "", "", False, Nothing) 'empty table not all, this could cause much trouble
        dr = db.dsDaten.Tables(0).NewRow
        dr(0) = maxid
        dr("Erstellt_am") = Now()
        dr("mutiert_am") = Now()
        dr("mutierer") = ActUser
        dr("aktiv") = True
        dr("Datum") = Me.dtdatum.Value
        dr("nrbehandlung") = Me.Behandlungnr
        dr("mandant") = 1
        ' Dentotar services are not Tarif rows, so the tariff group and tariff references are 0.
        dr("nrtarifgruppe") = 0
        dr("nrtarif") = 0


        dr("sso_nummer") = DRV("LeistungNrNeu")
        If SSONummer = "" Then
            dr("bezd") = Me.txtBezD.Text
        Else
            dr("bezd") = DRV("Leistungd")
        End If

        If SSONummer = "" Then
            dr("taxpunkte") = Me.DIPunkte.Value
        Else

            ' For a package position with a fixed amount, no points are set here; the total block
            ' below sets them to 0.
            If DRV("Frankenbetrag") < 0.1 Then
                Select Case Me.TaxPunkte
                    Case Taxpunkttyp.Maximal
                        dr("taxpunkte") = DRV("pp_max")
                    Case Taxpunkttyp.Minmal
                        dr("taxpunkte") = DRV("pp_min")
                    Case Taxpunkttyp.Privat
                        dr("taxpunkte") = DRV("pp_privat")
                    Case Taxpunkttyp.Suva
                        dr("taxpunkte") = DRV("Taxpunkte_UV_MV_IV")
                    Case Taxpunkttyp.Dentotar
                        dr("taxpunkte") = DRV("Taxpunkte_UV_MV_IV")
                End Select
            End If
        End If

        If SSONummer = "" Then
            dr("menge") = Me.DIMenge.Value
        Else
            dr("menge") = anzahl
        End If

        If SSONummer = "" Then
            dr("frankenprotaxpunkt") = Me.diwert.Value
        Else
            dr("frankenprotaxpunkt") = Me.Frankenwert
        End If

        If SSONummer = "" Then
            dr("total") = Me.txtTotal.Text
        Else
            Dim tot As Double

            If DRV("frankenbetrag") < 0.1 Then
                ' The points are multiplied by 1, matching the value per point used in the form
                ' lookup, although frankenprotaxpunkt above holds Frankenwert: pp_max 30 with
                ' anzahl 2 gives 60.00.
                tot = dr("taxpunkte") * anzahl * 1
                dr("total") = tot.ToString("N2")
            Else
                dr("taxpunkte") = 0
                dr("frankenprotaxpunkt") = DRV("frankenbetrag")
                tot = anzahl * dr("frankenprotaxpunkt")
                dr("total") = tot.ToString("N2")
            End If

        End If

        ' The flag comes from the points field's state after the last lookup in the form, for a
        ' package position from its fixed franc amount. Recalc_Leistungen leaves rows with
        ' absolut=1 unchanged.
        If (SSONummer = "" And DIPunkte.Enabled = False) Or (SSONummer <> "" And DRV("frankenbetrag") >= 0.1) Then
            dr("absolut") = 1
        Else
            dr("absolut") = 0
        End If

        ' Uses the combobox value as it stands; the lookups and the package insert set it to a
        ' treater beforehand.
        dr("nrbehandler") = cbboxnrbehandler.SelectedValue
        db.dsDaten.Tables(0).Rows.Add(dr)
        ' Writes the new row; the local clsDB is disposed, and the grid is reloaded through ldb.
        db.Update_Data()
        db.Dispose()
        refresh_leistungen()
    End Sub

    ''' <summary>
    ''' Dispatches on the same Dentotar check as the lookups. In Tarif mode an empty ssonummer means
    ''' manual entry from the form fields, and a number means a package position.
    ''' </summary>
    Sub Leistung_Einfuegen(Optional ByVal ssonummer As String = "", Optional ByVal anzahl As Integer = 1)

        If Dentotar And Len(TreeTarifGruppen.SelectedNode.DataKeyString) < 3 Then 'Dentotar? -> Leistungen laden
            Call Leistung_Einfuegen_Dentotar(ssonummer, anzahl)
        Else
            Dim dvTarif As DataView
            If ssonummer = "" Then
                'Taxpunkte suchen
                dvTarif = New DataView(IntTables.Inttables.Tables("Tarif"), "sso_nummer=" & Val(Me.txtPosition.Text), "", DataViewRowState.CurrentRows)

            Else
                ' Val strips trailing text on manual entry (so "12a" reads as 12); a package
                ' number is placed in the filter as given.
                dvTarif = New DataView(IntTables.Inttables.Tables("Tarif"), "sso_nummer=" & ssonummer, "", DataViewRowState.CurrentRows)
            End If

            Dim DRV As DataRowView
            ' Throws when no tariff has this number, and then no row is written.
            DRV = dvTarif.Item(0) ' suche über nummer die Leistung
            'Leistung initialisieren

            Dim db As New clsDB
            Dim dr As DataRow

            Dim maxid As Integer = db.Get_DBKey("Leistung")
            db.Get_Tabledata("Leistung", " where nrleistung=0", "", "", False, Nothing) 'empty table not all, this could cause much trouble
            dr = db.dsDaten.Tables(0).NewRow
            dr(0) = maxid
            dr("Erstellt_am") = Now()
            dr("mutiert_am") = Now()
            dr("mutierer") = ActUser
            dr("aktiv") = True
            dr("Datum") = Me.dtdatum.Value
            dr("nrbehandlung") = Me.Behandlungnr
            dr("mandant") = 1
            ' Tariff rows keep references to their tariff group, tariff and SSO number, unlike
            ' Dentotar rows.
            dr("nrtarifgruppe") = DRV("NrTarifgruppe")
            dr("nrtarif") = DRV("Nrtarif")
            dr("sso_nummer") = DRV("SSO_Nummer")
            If ssonummer = "" Then
                dr("bezd") = Me.txtBezD.Text
            Else
                dr("bezd") = DRV("bezd")
            End If

            If ssonummer = "" Then
                dr("taxpunkte") = Me.DIPunkte.Value
            Else

                If DRV("Frankenbetrag") < 0.1 Then
                    Select Case Me.TaxPunkte
                        Case Taxpunkttyp.Maximal
                            dr("taxpunkte") = DRV("maximaltarif")
                        Case Taxpunkttyp.Minmal
                            dr("taxpunkte") = DRV("minimaltarif")
                        Case Taxpunkttyp.Privat
                            dr("taxpunkte") = DRV("privattarif")
                        Case Taxpunkttyp.Suva
                            dr("taxpunkte") = DRV("suvatarif")
                        Case Taxpunkttyp.Dentotar
                            dr("taxpunkte") = DRV("Taxpunkte_UV_MV_IV")
                    End Select
                End If
            End If

            If ssonummer = "" Then
                dr("menge") = Me.DIMenge.Value
            Else
                dr("menge") = anzahl
            End If

            If ssonummer = "" Then
                dr("frankenprotaxpunkt") = Me.diwert.Value
            Else
                dr("frankenprotaxpunkt") = Me.Frankenwert
            End If

            If ssonummer = "" Then
                dr("total") = Me.txtTotal.Text
            Else
                Dim tot As Double
                If DRV("frankenbetrag") < 0.1 Then
                    ' Points-based package row: 10 points × 3 × a Frankenwert of 0.90 gives 27.00.
                    tot = dr("taxpunkte") * anzahl * dr("Frankenprotaxpunkt")
                    dr("total") = tot.ToString("N2")
                Else
                    ' Fixed-amount package row: points become 0 and the franc amount is stored as
                    ' the value per point, so 2 × 45.50 gives 91.00.
                    dr("taxpunkte") = 0
                    dr("frankenprotaxpunkt") = DRV("frankenbetrag")
                    tot = anzahl * dr("frankenprotaxpunkt")
                    dr("total") = tot.ToString("N2")
                End If

            End If

            ' Manual entries take absolut from whether the last lookup disabled the points field;
            ' package entries take it from the tariff's franc amount.
            If (ssonummer = "" And Me.DIPunkte.Enabled = False) Or (ssonummer <> "" And DRV("frankenbetrag") >= 0.1) Then
                dr("absolut") = 1
            Else
                dr("absolut") = 0
            End If
            dr("nrbehandler") = cbboxnrbehandler.SelectedValue
            db.dsDaten.Tables(0).Rows.Add(dr)
            db.Update_Data()
            db.Dispose()
            refresh_leistungen()

        End If
    End Sub

    ''' <summary>
    ''' Reloads the active services of the current treatment, then announces the treatment number
    ''' and the new total. Detaching the grid and dropping the old tables come first; the grid, the
    ''' column titles and calc_Leistungstotal all read Tables(0).
    ''' </summary>
    Sub refresh_leistungen()
        C1Leistungen.DataSource = Nothing
        ldb.dsDaten.Tables.Clear()
        ldb.Get_Tabledata("Leistung", " where aktiv=1 and nrbehandlung=" & Me.Behandlungnr.ToString & " and aktiv=1", "", "", False, Nothing)
        C1Leistungen.DataSource = ldb.dsDaten.Tables(0)
        C1Leistungen.DataMember = ldb.dsDaten.Tables(0).TableName
        spalten.Spaltentitel_aktualisieren(C1Leistungen, ldb.dsDaten.Tables(0).TableName, ldb.dsDaten.Tables(0), True)
        evh.Fire_Leistung_Changed(Me.Behandlungnr, Me.calc_Leistungstotal)
    End Sub

    Private Sub BearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BearbeitenToolStripMenuItem.Click
        C1Leistungen_DoubleClick(sender, e)
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        Try
            If MsgBox("Leistung wirklich löschen?", vbQuestion + vbYesNo) = vbYes Then
                Dim scollection As SelectedRowCollection
                ' With one row or none selected, the row under the grid cursor is deleted by its
                ' nrleistung.
                If C1Leistungen.SelectedRows.Count < 2 Then
                    ldb.delete_leistung(C1Leistungen.Columns("nrleistung").Value)
                    Me.refresh_leistungen()

                ElseIf C1Leistungen.SelectedRows.Count > 1 Then
                    Dim i As Integer
                    Dim L As Integer
                    ' The ids of all selected rows are gathered before any delete, and the grid is
                    ' reloaded once after the loop. The Collection is 1-based, hence the loop from
                    ' 1 to L.
                    Dim ic As New Collection
                    scollection = C1Leistungen.SelectedRows
                    For i = 0 To scollection.Count - 1
                        ic.Add(C1Leistungen.Columns(0).CellValue(scollection.Item(i)))
                    Next
                    L = ic.Count
                    For i = 1 To L
                        ldb.delete_leistung(ic.Item(i))
                    Next
                    Me.refresh_leistungen()
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TreeTarifGruppen_NodeClick(ByVal sender As System.Object, ByVal e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles TreeTarifGruppen.NodeClick
        Load_Tarif()
    End Sub

    Private Sub btnPaketeinfuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaketeinfuegen.Click

        ' Same date and treater fallbacks as the position lookup.
        If Me.dtdatum.Value = CDate("00:00:00") Then
            Me.dtdatum.Value = Now()
        End If

        'Behandler prüfen bzw. gegebenenfalls zuordnen
        Try
            If Me.cbboxnrbehandler.SelectedValue < 1 Then
                Me.cbboxnrbehandler.SelectedValue = behandler
            End If
        Catch ex As Exception
            Me.cbboxnrbehandler.SelectedValue = behandler
        End Try

        ' Overrides whatever was selected, so package rows always carry behandler.
        Me.cbboxnrbehandler.SelectedValue = behandler
        ' Each package position points to a Tarif row through nrtarif. Each match is inserted as a
        ' package entry with the quantity from intAnzahl, and every insert writes and reloads the
        ' grid on its own.
        Dim dvpaketleistung As DataView = New DataView(IntTables.Inttables.Tables("paketpos"), "nrpaket=" & Me.lbPakete.SelectedValue.ToString, "", DataViewRowState.CurrentRows)

        For Each DRV As DataRowView In dvpaketleistung
            Dim dv As New DataView(IntTables.Inttables.Tables("Tarif"), "nrtarif=" & DRV("nrtarif").ToString, "", DataViewRowState.CurrentRows)
            For Each dr As DataRowView In dv
                Call Leistung_Einfuegen(dr("SSO_Nummer").ToString, Me.intAnzahl.Value)
            Next
        Next
    End Sub

    ''' <summary>
    ''' The implicit return value starts at 0 and adds Total over the active rows in ldb, so an
    ''' empty table gives 0.
    ''' </summary>
    Function calc_Leistungstotal() As Double
        Dim dr As DataRow
        For Each dr In Me.ldb.dsDaten.Tables(0).Rows
            If dr("aktiv") = True Then
                calc_Leistungstotal += dr("Total")
            End If
        Next
    End Function

    ''' <summary>
    ''' Reprices the treatment's stored services with the current Frankenwert. Rows with absolut=0
    ''' get total = Round5(menge × taxpunkte × Frankenwert). Fixed-amount rows keep their totals.
    ''' The changes are written back and the grid is reloaded.
    ''' </summary>
    Function Recalc_Leistungen()

        Me.ldb.Get_Tabledata("Leistung", " where aktiv=1 and nrbehandlung=" & Me.Behandlungnr.ToString & " and aktiv=1", "", "", False, Nothing)
        For Each dr As DataRow In Me.ldb.dsDaten.Tables(0).Rows
            If dr("absolut") = 0 Then
                dr("frankenprotaxpunkt") = Me.Frankenwert
                dr("total") = Globals.Round5(dr("Menge") * dr("Taxpunkte") * dr("frankenprotaxpunkt"))
            End If

        Next

        Me.ldb.Update_Data()
        Me.refresh_leistungen()
    End Function

    Private Sub lbPakete_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbPakete.DoubleClick
        btnPaketeinfuegen_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The event reaches every listener, so only totals for this form's treatment are shown.
    ''' </summary>
    Private Sub evh_Total_Berechnet(ByVal behandlungsnummer As Integer, ByVal Total As Double) Handles evh.Total_Berechnet
        If Me.Behandlungnr = behandlungsnummer Then
            Me.tslabelbhtotal.Text = "Behandlungstotal: " & Total.ToString("N2")
        End If
    End Sub

    ''' <summary>
    ''' Opens the current grid row, by its first column, in the detail form. It opens read-only
    ''' whenever the detail group is locked by Behandlungsstatus. The grid is reloaded after the
    ''' dialog closes, and errors are swallowed.
    ''' </summary>
    Private Sub C1Leistungen_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Leistungen.DoubleClick
        Try
            Dim insLeistung = New frmLeistungDetail
            insLeistung.cbboxnrbehandler.Dataselection = db.Get_SQL(2)
            insLeistung.cbboxnrbehandler.TableAlias = "Behandler_BH"
            insLeistung.cbboxnrbehandler.Table = "Behandler"
            insLeistung.cbboxnrbehandler.Displaymember = "Name"
            insLeistung.cbboxnrbehandler.Valuemember = "nrprivat"
            insLeistung.Leistungsnummer = Me.C1Leistungen.Columns(0).Value
            If Me.grpLeistungsdetails.Enabled = False Then
                insLeistung.IsReadonly = True
            Else
                insLeistung.IsReadonly = False
            End If

            insLeistung.ShowDialog()
            insLeistung.Dispose()
            refresh_leistungen()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Always read-only, so the grid is not reloaded afterwards.
    ''' </summary>
    Private Sub AnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnzeigenToolStripMenuItem.Click
        Dim insLeistung = New frmLeistungDetail
        insLeistung.cbboxnrbehandler.Dataselection = db.Get_SQL(2)
        insLeistung.cbboxnrbehandler.TableAlias = "Behandler_BH"
        insLeistung.cbboxnrbehandler.Table = "Behandler"
        insLeistung.cbboxnrbehandler.Displaymember = "Name"
        insLeistung.cbboxnrbehandler.Valuemember = "nrprivat"
        insLeistung.Leistungsnummer = Me.C1Leistungen.Columns(0).Value
        insLeistung.IsReadonly = True


        insLeistung.ShowDialog()
        insLeistung.Dispose()
    End Sub

    Private Sub GrpTarif_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrpTarif.Enter

    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

End Class
