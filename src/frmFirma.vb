' Shows and edits one Firma record together with its active contact persons. Setting Firmanr
' drives the whole form. It loads the row through Get_Data, which copies each column into the
' control named TXT, CBBOX or DT plus the column name (case-insensitive), ticks the address-type
' list and refreshes the contact grid. It then wires change tracking and clears HasChanges. Edits
' raise HasChanges through the attached handlers, and Save_Data reverses the name mapping into a
' freshly read row. Each of the four navigation buttons calls Check_Changes first, so unsaved
' edits are saved, dropped or the move is cancelled.
Imports C1.Win.C1TrueDBGrid
Public Class frmFirma
    Dim m_haschanges As Boolean
    ''' <summary>
    ''' Key of the Firma row on display; zero means no record is chosen yet, which makes the Load
    ''' handler pick the first row of the Firma table.
    ''' </summary>
    Dim m_firmanr As Integer = 0
    ''' <summary>
    ''' Shared by Get_Data, Refresh_AP and Save_Data; each reads DB.dsDaten.Tables(0) straight after
    ''' its own Get_Tabledata call, so the query and the read must stay paired.
    ''' </summary>
    Dim DB As New clsDB
    ''' <summary>
    ''' When True, Check_Changes lets navigation proceed without prompting, whatever HasChanges
    ''' holds.
    ''' </summary>
    Dim FormReadonly As Boolean = False
    Dim log As New clsLog

    Public Property HasChanges() As Boolean
        Get
            Return m_haschanges
        End Get
        Set(ByVal value As Boolean)
            m_haschanges = value
        End Set
    End Property
    Public Property Firmanr() As Integer
        Get
            Return m_firmanr
        End Get
        Set(ByVal value As Integer)
            ' Get_Data fills the controls first, then AddChanges wires change tracking (effective
            ' on the first call only), and HasChanges is cleared last. Filling the controls of a
            ' later record fires the attached handlers and would otherwise flag an unchanged
            ' record as edited.
            m_firmanr = value
            Call Get_Data()
            AddChanges(Me)
            HasChanges = False
        End Set
    End Property
    Private WithEvents evh As Generic_Event_Handler = Globals.EVH

    ''' <summary>
    ''' Prüfung auf Datenänderung, falls Daten geändert Abfrage welche Aktion ausgeführt wird.-
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Check_Changes() As Boolean
        ' Returns True when the caller may go on and False only when the user picks Cancel; Yes
        ' saves through Save_Data, No discards by clearing the flag, and an unchanged record
        ' passes straight through.
        If FormReadonly = True Then Return True
        If HasChanges = True Then
            Select Case MsgBox("Daten wurden verändert. Wollen Sie die Änderungen speichern", _
                               MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    Call Save_Data()
                    Return True
                Case MsgBoxResult.Cancel
                    Return False
                Case MsgBoxResult.No
                    HasChanges = False
                    Return True
            End Select
        Else
            Return True
        End If
    End Function
    Private Sub AddChanges(ByVal Container As Control)
        ' The handlers stay attached to the controls, so they are added on the first call only.
        Static added As Boolean
        If added Then Exit Sub
        added = True
        Dim L As New List(Of Control)
        ' The "*" key matches every named control at any depth, so handlers reach controls inside
        ' panels and group boxes too, unlike Get_Data and Save_Data, which scan only the form's
        ' direct children.
        Call Me.GetControl(Me, "*", L)

        Dim h As EventHandler = AddressOf ChangesMade

        For Each c As Control In L
            If TypeOf c Is TextBox Then
                Dim txt As TextBox = DirectCast(c, TextBox)

                AddHandler txt.TextChanged, h
            End If
            If TypeOf c Is MaskedTextBox Then
                Dim txt As MaskedTextBox = DirectCast(c, MaskedTextBox)

                AddHandler txt.TextChanged, h
            End If
            If TypeOf c Is ComboBox Then
                Dim cbo As ComboBox = DirectCast(c, ComboBox)

                AddHandler cbo.SelectedValueChanged, h
            End If
            If TypeOf c Is RichTextBox Then
                Dim rich As RichTextBox = DirectCast(c, RichTextBox)

                AddHandler rich.TextChanged, h
            End If
            If TypeOf c Is CheckBox Then
                ' The cboxNurAktive check box is left out of change tracking, so toggling it never
                ' marks the record as edited.
                If c.Name <> "cboxNurAktive" Then
                    Dim chk As CheckBox = DirectCast(c, CheckBox)

                    AddHandler chk.CheckedChanged, h
                End If
            End If
            If TypeOf c Is DateTimePicker Then
                Dim dtp As DateTimePicker = DirectCast(c, DateTimePicker)

                AddHandler dtp.ValueChanged, h
            End If
            If TypeOf c Is CheckedListBox Then
                Dim chklb As CheckedListBox = DirectCast(c, CheckedListBox)

                ' ItemCheck uses ItemCheckEventHandler, so the shared EventHandler h cannot be
                ' attached and a separate handler with the matching signature is used.
                AddHandler chklb.ItemCheck, AddressOf ChecketListBoxChange
            End If
        Next

    End Sub
    Private Sub ChangesMade(ByVal sender As Object, ByVal e As EventArgs)
        HasChanges = True
        Dim sndr As Type = sender.GetType
        If sndr.Name = "MaskedTextBox" Then
            Dim maskedtextbox As MaskedTextBox = DirectCast(sender, MaskedTextBox)
            ' The text "01.01.1900" is replaced by the empty mask pattern. That assignment raises
            ' TextChanged again, which re-enters here but stops because the text no longer
            ' matches.
            If maskedtextbox.Text = "01.01.1900" Then maskedtextbox.Text = "  .  .    "
        End If
    End Sub
    Private Sub ChecketListBoxChange(ByVal sender As Object, ByVal e As ItemCheckEventArgs)
        HasChanges = True
    End Sub
    ''' <summary>
    ''' ModuleName : GetControl
    ''' Go Thru all the components in the form and get the Control (not the Label)
    ''' </summary>
    Private Function GetControl(ByVal BaseControl As Control, ByVal Key As String, ByRef L As List(Of Control), Optional ByVal ReturnAtFirstElement As Boolean = False) As Boolean
        ' Walks BaseControl's children depth-first, adding each control whose lower-cased name
        ' matches Key and recursing into every child. Returns True when L holds any control,
        ' including ones that were already in it before the call.
        If L Is Nothing Then L = New List(Of Control)
        Dim Found As Boolean
        Dim ReturnValue As Boolean = False
        If Key IsNot Nothing Then Key = Key.ToLower
        ' Starting with a base control (Panel, Form, Groupbox, Tablelayoutpanel... etc)
        ' Loop thru all the objects in that base control
        If BaseControl.HasChildren Then
            For Each obj As Control In BaseControl.Controls
                Found = False
                If Key Is Nothing Then
                    Found = True
                Else

                    ' Only check objects that have longer names than this Key
                    If obj.Name.Length >= Key.Length Then
                        Key = Key.ToLower
                        ' If the Key contains a wildcard * at the begining 
                        ' Then check the ending characters in the object name
                        If Key.StartsWith("*") Then
                            ' With a leading "*", the rest of the key is compared with the tail of
                            ' the name: "*box" against "txtBox" compares "box" with the last three
                            ' characters "box" and matches. The key "*" alone compares two empty
                            ' strings, so every control with a non-empty name matches.
                            If Key.Substring(1) = obj.Name.ToLower.Substring(obj.Name.Length - (Key.Length - 1), Key.Length - 1) Then Found = True
                            ' If the key contains a wildcard * at the end
                            ' Then check the beginning characters in the object name
                        ElseIf Key.EndsWith("*") Then
                            ' With a trailing "*", the head is compared: "txt*" against "txtName"
                            ' compares "txt" with the first three characters.
                            If Key.Substring(0, Key.Length - 1) = obj.Name.ToLower.Substring(0, Key.Length - 1) Then Found = True
                        Else
                            ' If no wildcard char found then do a full match
                            If Key = obj.Name.ToLower Then Found = True
                        End If
                    End If
                End If

                ' If a match is found add the control to the list
                If Found Then
                    L.Add(obj)
                    ' if ReturnAtFirstElement = True and a match was found
                    ' then return after after the first match
                    If ReturnAtFirstElement Then
                        ' Once set, ReturnValue stops recursion into this and later siblings, but
                        ' the loop still adds later matching siblings at this level. The recursive
                        ' call passes no ReturnAtFirstElement, so deeper levels collect all
                        ' matches.
                        ReturnValue = True
                    End If
                End If

                ' Check this objects children if ReturnAtFirstElement = True and a match was not yet found
                If Not ReturnValue Then GetControl(obj, Key, L)
            Next
        End If

        If L.Count - 1 > -1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Sprachcode und Status abfüllen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Fill_Stammdaten()
        log.Writelog("PartnerDetails: Fill_Stammdaten", clsLog.Logtype.Information)

        ' Both combo boxes get their table and member settings here, before the Load handler loads
        ' any record and Get_Data assigns their SelectedValue.
        cbboxSprache.Table = "Sprache"
        cbboxSprache.Displaymember = "Sprachbezeichnung"
        cbboxSprache.Valuemember = "Sprachcode"

        cbboxStatus.Table = "Status"
        cbboxStatus.Displaymember = "Status"
        cbboxStatus.Valuemember = "nrstatus"

        log.Writelog("PartnerDetails: Fill_Stammdaten Ende", clsLog.Logtype.Information)
    End Sub
    Private Sub frmFirma_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This local DB hides the form's DB field, so picking the default record leaves the shared
        ' DB.dsDaten alone.
        Dim DB As New clsDB
        Call Fill_Stammdaten()

        If Firmanr = 0 Then
            Call DB.Get_Tabledata("Firma", "", "", "", False, Nothing)
            ' With no record chosen, column 0 of the first row of the unfiltered Firma table
            ' becomes the key. Assigning Firmanr already runs Get_Data through the setter, so the
            ' call below loads the same record a second time.
            Firmanr = DB.dsDaten.Tables(0).Rows(0).Item(0)
        End If
        Call Get_Data()
    End Sub
    Public Sub Get_Data()
        Dim k As String
        Dim col As String

        Try

            DB.Get_Tabledata("firma", " where nrfirma=" & Firmanr.ToString, "", "", False, Nothing)
            Dim dr As DataRow
            ' Exactly one row is expected; if none comes back, Rows(0) throws and the Catch below
            ' logs the error, leaving the controls as they were.
            dr = DB.dsDaten.Tables(0).Rows(0)

            Dim o As Object

            ' For each column, the form's direct children are searched for a control named TXT,
            ' CBBOX or DT plus the column name; column gueltigab, for example, fills dtgueltigab.
            ' Each branch ends with Exit For, so only the first matching control is used.
            For Each column As DataColumn In DB.dsDaten.Tables(0).Columns

                col = column.ColumnName

                For Each obj As Control In Controls
                    k = obj.Name

                    log.Writelog("Firmadetails: Get_Data: " & obj.Name, clsLog.Logtype.Information)
                    If UCase(obj.Name) = "TXT" & UCase(column.ColumnName) Then
                        log.Writelog("--Firmadetails: Get_Data: " & obj.Name & " " & column.ColumnName, clsLog.Logtype.Information)
                        obj.Text = dr(column.ColumnName).ToString
                        Exit For
                    End If
                    If UCase(obj.Name) = "CBBOX" & UCase(column.ColumnName) Then
                        log.Writelog("--Firmadetails: Get_Data: " & obj.Name & " " & column.ColumnName, clsLog.Logtype.Information)
                        ' Assigned through an Object, so SelectedValue is resolved late-bound; if
                        ' the assignment throws, SelectedValue -1 is set instead.
                        o = obj
                        Try
                            o.SelectedValue = dr(column.ColumnName)
                        Catch
                            o.SelectedValue = -1
                        End Try
                        Exit For
                    End If
                    If UCase(obj.Name) = "DT" & UCase(column.ColumnName) Then
                        log.Writelog("--Firmadetails: Get_Data: " & obj.Name & " " & column.ColumnName, clsLog.Logtype.Information)
                        Dim dtpicker As DateTimePicker = DirectCast(obj, DateTimePicker)
                        ' A value the picker cannot take, such as DBNull, lands in the Catch. The
                        ' Catch blanks the picker with a single-space custom format, which
                        ' Save_Data reads back as NULL.
                        Try
                            dtpicker.Value = dr(column.ColumnName)
                            dtpicker.CustomFormat = ""
                            dtpicker.Format = DateTimePickerFormat.Short
                        Catch
                            dtpicker.CustomFormat = " "
                            dtpicker.Format = DateTimePickerFormat.Custom
                        End Try

                        Exit For
                    End If
                Next

                ' Address-type flag columns are not bound by control name but shown as check marks
                ' in chklbAdresstyp, matched against the item texts given here.
                Select Case UCase(column.ColumnName)
                    Case "AG"
                        Call Set_Adresstype("Arbeitgeber", dr(column.ColumnName).ToString)
                        log.Writelog("--Firmendetails: Get_Data Set_Adresstyp: " & column.ColumnName, clsLog.Logtype.Information)
                    Case "VS"
                        Call Set_Adresstype("Versicherung", dr(column.ColumnName).ToString)
                        log.Writelog("--Firmendetails: Get_Data Set_Adresstyp: " & column.ColumnName, clsLog.Logtype.Information)
                    Case "KK"
                        Call Set_Adresstype("Krankenkasse", dr(column.ColumnName).ToString)
                        log.Writelog("--Firmendetails: Get_Data Set_Adresstyp: " & column.ColumnName, clsLog.Logtype.Information)
                    Case "IV"
                        Call Set_Adresstype("IV", dr(column.ColumnName).ToString)
                        log.Writelog("--Firmendetails: Get_Data Set_Adresstyp: " & column.ColumnName, clsLog.Logtype.Information)
                    Case "FS"
                        Call Set_Adresstype("Fürsorge", dr(column.ColumnName).ToString)
                        log.Writelog("--Firmendetails: Get_Data Set_Adresstyp: " & column.ColumnName, clsLog.Logtype.Information)
                    Case "GARANT"
                        Call Set_Adresstype("Garant", dr(column.ColumnName).ToString)
                        log.Writelog("--Firmendetails: Get_Data Set_Adresstyp: " & column.ColumnName, clsLog.Logtype.Information)
                End Select
            Next

            ' The contact grid is refreshed only after the whole row has loaded without error.
            Call Refresh_AP()

        Catch ex As Exception

            ' k and col hold the last control and column visited, pointing the log to where
            ' loading stopped.
            log.Writelog("Privatdetails: Get_Data: " & k & " / " & col & " " & ex.Message, clsLog.Logtype.ApplError)

        End Try
    End Sub
    Dim spalten As New Tabellenspalte
    Dim Firmaap As New DataTable
    Public Sub Refresh_AP()
        ' Only contact persons with aktiv=1 for the current firm are listed.
        Call DB.Get_Tabledata("Firmaap", "where aktiv=1 and nrfirma=" & Firmanr.ToString, "", "", False, Nothing)
        Firmaap.Rows.Clear()
        ' The grid is bound to a copy, a separate DataTable, rather than to DB.dsDaten, which the
        ' form reads again after later queries on the shared DB.
        Firmaap = DB.dsDaten.Tables(0).Copy
        c1daten.DataSource = Firmaap
        Call spalten.Spaltentitel_aktualisieren(c1daten, DB.dsDaten.Tables(0).TableName, DB.dsDaten.Tables(0), True)
    End Sub
    Private Sub Set_Adresstype(ByVal feldname, ByVal value)
        For i As Integer = 0 To chklbAdresstyp.Items.Count - 1
            If UCase(chklbAdresstyp.Items.Item(i).ToString) = UCase(feldname) Then
                Try
                    ' value is the column's text, compared late-bound with False. "True" ticks the
                    ' item and "False" clears it, while text that cannot be converted, such as the
                    ' empty text of a DBNull, ends in the Catch and clears it. Changing a check
                    ' raises ItemCheck, and the Firmanr setter later clears the resulting
                    ' HasChanges.
                    If value <> False Then
                        chklbAdresstyp.SetItemCheckState(i, CheckState.Checked)
                    Else
                        chklbAdresstyp.SetItemCheckState(i, CheckState.Unchecked)
                    End If
                Catch ex As Exception
                    chklbAdresstyp.SetItemCheckState(i, CheckState.Unchecked)
                End Try
            End If
        Next
    End Sub
    Private Sub dtgueltigab_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgueltigbis.ValueChanged, dtgueltigab.ValueChanged

        Dim dtp_time As DateTimePicker
        dtp_time = DirectCast(sender, DateTimePicker)
        dtp_time.CustomFormat = ""
        ' Picking a date makes a blanked picker visible again. Loading a changed value in Get_Data
        ' also passes through here.
        dtp_time.Format = DateTimePickerFormat.Short

    End Sub
    Private Sub btndeldatetimeab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndeldatetimeab.Click
        ' A single-space custom format shows the picker empty; Save_Data treats exactly this
        ' format as no date and writes DBNull.
        dtgueltigab.CustomFormat = " "
        dtgueltigab.Format = DateTimePickerFormat.Custom
    End Sub
    Private Sub btndeldatetimebis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndeldatetimebis.Click
        dtgueltigbis.CustomFormat = " "
        dtgueltigbis.Format = DateTimePickerFormat.Custom
    End Sub
    Public Sub Save_Data()
        Call DB.Get_Tabledata("firma", " where nrfirma=" & Firmanr.ToString, "", "", False, Nothing)
        Dim dr As DataRow
        ' The row is read fresh and overwritten from the controls, so columns without a matching
        ' direct-child control keep their stored values.
        dr = DB.dsDaten.Tables(0).Rows(0)

        Dim o As Object

        For Each column As DataColumn In DB.dsDaten.Tables(0).Columns

            For Each obj As Control In Controls
                If UCase(obj.Name) = "TXT" & UCase(column.ColumnName) Then
                    ' Timestamp text boxes are never written back; for them the loop goes on to
                    ' the next control instead of stopping.
                    If UCase(obj.Name) <> "TXTMUTIERT_AM" And UCase(obj.Name) <> "TXTERSTLLT_AM" Then
                        dr(column.ColumnName) = obj.Text
                        Exit For
                    End If
                End If
                If UCase(obj.Name) = "CBBOX" & UCase(column.ColumnName) Then
                    o = obj
                    Try
                        ' If reading SelectedValue or storing it throws, 0 is stored in the
                        ' column.
                        dr(column.ColumnName) = o.selectedvalue
                    Catch ex As Exception
                        dr(column.ColumnName) = 0
                    End Try
                    Exit For
                End If
                If UCase(obj.Name) = "DT" & UCase(column.ColumnName) Then
                    Dim DatePicker As DateTimePicker = DirectCast(obj, DateTimePicker)
                    If DatePicker.CustomFormat = " " Then
                        dr(column.ColumnName) = System.DBNull.Value
                    Else
                        dr(column.ColumnName) = DatePicker.Value
                    End If
                    Exit For
                End If
            Next
            ' Flag columns are set from the check list after the control scan, replacing whatever
            ' a same-named control wrote.
            Select Case UCase(column.ColumnName)
                Case "AG"
                    dr(column.ColumnName) = Get_Adresstype("Arbeitgeber", dr(column.ColumnName))
                Case "VS"
                    dr(column.ColumnName) = Get_Adresstype("Versicherung", dr(column.ColumnName))
                Case "KK"
                    dr(column.ColumnName) = Get_Adresstype("Krankenkasse", dr(column.ColumnName))
                Case "IV"
                    dr(column.ColumnName) = Get_Adresstype("IV", dr(column.ColumnName))
                Case "FS"
                    dr(column.ColumnName) = Get_Adresstype("Fürsorge", dr(column.ColumnName))
                Case "GARANT"
                    dr(column.ColumnName) = Get_Adresstype("GARANT", dr(column.ColumnName))
            End Select
        Next

        ' Each save stamps the row with the current time and Globals.ActUser before Update_Data
        ' writes it back.
        dr("Mutiert_am") = Now
        dr("mutierer") = Globals.ActUser
        DB.Update_Data()

        ' Cleared only after Update_Data returns; if Update_Data throws, the flag stays set.
        HasChanges = False

    End Sub
    Private Function Get_Adresstype(ByVal feldname, ByVal value) As Integer

        Try
            ' Returns the item's checked state converted to Integer: ticked gives -1 and unticked
            ' gives 0, since VB converts True to -1. When no item text matches, the function ends
            ' without Return and yields 0, and an exception yields -1.
            For i As Integer = 0 To chklbAdresstyp.Items.Count - 1
                If UCase(chklbAdresstyp.Items.Item(i).ToString) = UCase(feldname) Then
                    Return chklbAdresstyp.GetItemChecked(i)
                End If
            Next

        Catch
            Return -1
        End Try

    End Function
    Private Sub tsbtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnSave.Click
        Call Save_Data()
    End Sub

    Private Sub tsbtnfirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnfirst.Click
        ' False from Check_Changes means the user cancelled, so the current record stays.
        If Check_Changes() = False Then Return
        Dim dbNav As New clsDB
        ' Each navigation query runs on its own clsDB, disposed afterwards, so the form's DB keeps
        ' the current record's data. The SQL comes from dbNav.Get_SQL, and the first column of the
        ' first row becomes the new key.
        Call dbNav.Get_Tabledata("Firma", "", dbNav.Get_SQL(24), "", False, Nothing)
        Firmanr = dbNav.dsDaten.Tables(0).Rows(0).Item(0)
        dbNav.Dispose()
    End Sub

    Private Sub tsbtnlast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnlast.Click
        If Check_Changes() = False Then Return
        Dim dbNav As New clsDB
        Call dbNav.Get_Tabledata("Firma", "", dbNav.Get_SQL(25), "", False, Nothing)
        Firmanr = dbNav.dsDaten.Tables(0).Rows(0).Item(0)
        dbNav.Dispose()
    End Sub

    Private Sub tsbtnnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnnext.Click
        If Check_Changes() = False Then Return
        Dim dbNav As New clsDB
        Try
            ' The current Firmanr is passed to the query, so the result depends on the record on
            ' display.
            Call dbNav.Get_Tabledata("Firma", "", dbNav.Get_SQL(26), Firmanr.ToString, False, Nothing)
            Firmanr = dbNav.dsDaten.Tables(0).Rows(0).Item(0)
        Catch
            ' If the query yields no row, Rows(0) throws. Reassigning Firmanr then runs the setter
            ' again, reloading the current record and clearing HasChanges.
            Firmanr = Firmanr
        End Try
        dbNav.Dispose()
    End Sub

    Private Sub tsbtprev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtprev.Click
        If Check_Changes() = False Then Return
        Dim dbNav As New clsDB
        Try
            Call dbNav.Get_Tabledata("firma", "", dbNav.Get_SQL(27), Firmanr.ToString, False, Nothing)
            Firmanr = dbNav.dsDaten.Tables(0).Rows(0).Item(0)
        Catch
            ' As in tsbtnnext_Click, a query without a row leaves the current record, reloaded
            ' through the setter.
            Firmanr = Firmanr
        End Try
        dbNav.Dispose()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try
            Dim frmPersonap As New frmFirmaAP
            ' The selected grid row's nrfirmaap and nrfirma open that contact person in a modal
            ' frmFirmaAP, and the grid is reloaded after the dialog closes. Any exception ends the
            ' handler without a message.
            frmPersonap.nrfirmaap = c1daten.Columns("nrfirmaap").Value
            frmPersonap.firmanr = c1daten.Columns("nrfirma").Value
            frmPersonap.ShowDialog()
            Call Refresh_AP()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If MsgBox("Ansprechpartner wirklich löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            Dim frmPersonap As New frmFirmaAP
            frmPersonap.nrfirmaap = c1daten.Columns("nrfirmaap").Value
            frmPersonap.firmanr = c1daten.Columns("nrfirma").Value

            ' Show raises the hidden form's Load event with both keys already set; then Delete_ap
            ' runs, and the form is closed before the grid is reloaded.
            frmPersonap.Visible = False
            frmPersonap.Show()
            frmPersonap.Delete_ap()
            frmPersonap.Close()

            Call Refresh_AP()
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Dim frmPersonap As New frmFirmaAP
        ' nrfirmaap 0 opens the dialog for a new contact person of the current firm.
        frmPersonap.nrfirmaap = 0
        frmPersonap.firmanr = Firmanr
        frmPersonap.ShowDialog()
        Call Refresh_AP()
    End Sub

    Private Sub tsbtnquit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnquit.Click
        Me.Close()
    End Sub

    Private Sub tsbtnnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnnew.Click

    End Sub
End Class
