''' <summary>
''' Shows and edits one row of the privat table for the patient number assigned to PatientNr,
''' pairing each column X with a direct child control named txtX, cbboxX or dtX, and pairing a set
''' of flag columns with items of chklbAdresstyp. Setting PatientNr prepares the combo boxes, loads
''' the row, attaches change handlers once, clears HasChanges and then announces the patient's
''' display name. Any edit in a watched control sets HasChanges, which Check_Changes turns into a
''' save, discard or cancel choice. Save_Data writes the control values back into a freshly loaded
''' row, stamps the change time and user, and runs either on that choice or when the shared PatSaved
''' event names this patient.
''' </summary>
Public Class PatientDetails
#Region "Privates"
    ''' <summary>
    ''' Key of the shown row; every Get_Tabledata call in this class filters nrprivat by it.
    ''' </summary>
    Private m_patientnr As Integer
    Private m_patname As String
    ''' <summary>
    ''' Backing store for HasChanges; the change handlers set it, and loading, saving or a No answer
    ''' in Check_Changes clear it.
    ''' </summary>
    Private m_haschanges As Boolean
    Private DB As New clsDB
    ''' <summary>
    ''' When True, Check_Changes lets the caller proceed without prompting or saving.
    ''' </summary>
    Private FormReadonly As Boolean = False
    Private log As New clsLog
    ''' <summary>
    ''' Holding the shared Globals.EVH in a WithEvents field is what connects evh_PatSaved to its
    ''' PatSaved event.
    ''' </summary>
    Private WithEvents evh As Generic_Event_Handler = Globals.EVH

#End Region

#Region "Properties"
    ''' <summary>
    ''' Assigning a number loads that patient; any exception is logged and swallowed here, so the
    ''' caller gets no error.
    ''' </summary>
    Public Property PatientNr() As Integer
        Get
            Return m_patientnr
        End Get
        Set(ByVal Value As Integer)
            Try
                m_patientnr = Value
                ' Runs first so the combo boxes have their table, display and value members set
                ' before Get_Data assigns SelectedValue.
                Fill_Stammdaten()
                log.Writelog("Partnerdetails: Get_Data Start", clsLog.Logtype.Information)
                Get_Data()
                log.Writelog("Partnerdetails: Get_Data Ende", clsLog.Logtype.Information)
                ' Loading the controls in Get_Data fires the change handlers attached by an earlier
                ' call, so HasChanges must be reset after both Get_Data and AddChanges.
                AddChanges(Me)
                HasChanges = False
                ' Other listeners receive the composed display name, and only after a load that
                ' threw nothing.
                Globals.EVH.Fire_PatName_Changed(Patientname, PatientNr)
            Catch ex As Exception
                log.Writelog("Partnerdetails: Property PatientNr: " & ex.Message, clsLog.Logtype.ApplError)
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Joins number, surname, first name and place with single spaces, and an empty field still
    ''' leaves its separator: number 7 with an empty first name gives "7 Name  Ort" with a doubled
    ''' space. Assigned values are ignored.
    ''' </summary>
    Public Property Patientname() As String
        Get
            Return txtnrprivat.Text & " " & txtName.Text & " " & txtVorname.Text & " " & txtOrt.Text
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_haschanges
        End Get
        Set(ByVal Value As Boolean)
            m_haschanges = Value
        End Set
    End Property

#End Region

#Region "Events"
    ''' <summary>
    ''' An instance showing a different patient number ignores the event; exceptions from Save_Data
    ''' are not caught here.
    ''' </summary>
    Private Sub evh_PatSaved(ByVal Nr As Integer) Handles evh.PatSaved
        If Nr = PatientNr Then
            Save_Data()
        End If
    End Sub

#End Region

#Region "Methods"

#Region "Method:ChangeStuff"
    ''' <summary>
    ''' Returns True when the caller may proceed (read-only form, no changes, saved or discarded)
    ''' and False only when the user cancels.
    ''' </summary>
    Private Function Check_Changes() As Boolean
        If FormReadonly Then
            Return True
        End If
        If HasChanges Then
            Select Case MsgBox("Daten wurden verändert. Wollen Sie die Änderungen speichern", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question)
                Case MsgBoxResult.Yes  'DO IT
                    Save_Data()
                    Return True
                Case MsgBoxResult.Cancel  'MAYBE DO IT
                    Return False
                Case MsgBoxResult.No  'DON'T DO IT
                    ' Discarding only clears the flag; the controls keep the edited values until
                    ' the next load.
                    HasChanges = False
                    Return True
            End Select
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Collects every named control in the whole tree below the form and wires its edit event to
    ''' ChangesMade, or, for checked lists, ItemCheck to ChecketListBoxChange.
    ''' </summary>
    Private Sub AddChanges(ByVal Container As Control)
        ' The handlers stay attached to the controls, so they are added on the first call only.
        Static added As Boolean
        If added Then Exit Sub
        added = True
        Dim controllist As New List(Of Control)
        ' "*" is a suffix match with an empty suffix, so every control with a non-empty name is
        ' collected, nested ones included.
        GetControl(Me, "*", controllist, False)
        Dim eh As New EventHandler(AddressOf ChangesMade)
        For Each c As Control In controllist
            If TypeOf c Is TextBox Then
                Dim txt As TextBox = c
                AddHandler txt.TextChanged, eh
            End If
            If TypeOf c Is MaskedTextBox Then
                Dim mtxt As MaskedTextBox = c
                AddHandler mtxt.TextChanged, eh
            End If
            If TypeOf c Is ComboBox Then
                Dim cbx As ComboBox = c
                AddHandler cbx.SelectedValueChanged, eh
            End If
            If TypeOf c Is RichTextBox Then
                Dim ritext As RichTextBox = c
                AddHandler ritext.TextChanged, eh
            End If
            If TypeOf c Is CheckBox Then
                ' Toggling this check box does not count as an edit.
                If c.Name <> "cboxNurAktive" Then
                    Dim chk As CheckBox = c
                    AddHandler chk.CheckedChanged, eh
                End If
            End If
            If TypeOf c Is DateTimePicker Then
                Dim dt As DateTimePicker = c
                AddHandler dt.ValueChanged, eh
            End If
            If TypeOf c Is CheckedListBox Then
                Dim cl As CheckedListBox = c
                AddHandler cl.ItemCheck, AddressOf ChecketListBoxChange
            End If
        Next

    End Sub

    ''' <summary>
    ''' Any wired edit marks the form as changed.
    ''' </summary>
    Private Sub ChangesMade(ByVal sender As Object, ByVal e As EventArgs)
        HasChanges = True
        Dim t As Type = sender.GetType
        ' Compares the exact type name, so a class derived from MaskedTextBox is not handled here.
        If t.Name = "MaskedTextBox" Then
            Dim mtxt As MaskedTextBox = sender
            ' The date 01.01.1900 is shown as an empty mask instead. Setting Text fires
            ' TextChanged again, but the blank text no longer matches, so the re-entry stops after
            ' one step.
            If mtxt.Text = "01.01.1900" Then
                mtxt.Text = "  .  .    "
            End If
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck has its own argument type, so checked lists need this separate handler.
    ''' </summary>
    Private Sub ChecketListBoxChange(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        HasChanges = True
    End Sub
#End Region

    ''' <summary>
    ''' Appends to L each descendant whose lower-case name matches Key: "*abc" tests the suffix,
    ''' "abc*" the prefix, any other key the whole name, and Nothing matches all. For example, both
    ''' "txt*" and "*name" match txtName. Names shorter than Key are not matched, but their children
    ''' are still searched. Returns True when L ends up non-empty, counting entries it held before
    ''' the call.
    ''' </summary>
    Private Function GetControl(ByVal BaseControl As Windows.Forms.Control, ByVal Key As String, ByRef L As List(Of Control), Optional ByVal ReturnAtFirstElement As Boolean = False) As Boolean
        Dim match As Boolean
        Dim hit As Boolean = False
        If L Is Nothing Then
            L = New List(Of Control)
        End If
        If Key IsNot Nothing Then
            Key = Key.ToLower
        End If
        If BaseControl.HasChildren Then
            For Each ctrl As Windows.Forms.Control In BaseControl.Controls
                match = False
                If Key Is Nothing Then
                    match = True
                Else
                    If ctrl.Name.Length >= Key.Length Then
                        Key = Key.ToLower
                        If Key.StartsWith("*") Then
                            If Key.Substring(1) = ctrl.Name.ToLower.Substring(ctrl.Name.Length - (Key.Length - 1), Key.Length - 1) Then
                                match = True
                            End If
                        ElseIf Key.EndsWith("*") Then
                            If Key.Substring(0, Key.Length - 1) = ctrl.Name.ToLower.Substring(0, Key.Length - 1) Then
                                match = True
                            End If
                        Else
                            If Key = ctrl.Name.ToLower Then
                                match = True
                            End If
                        End If
                    End If
                End If
                If match Then
                    L.Add(ctrl)
                    ' After the first top-level match, the remaining siblings are still compared
                    ' but no longer searched into; nested calls always pass False.
                    If ReturnAtFirstElement Then
                        hit = True
                    End If
                End If
                If Not hit Then
                    GetControl(ctrl, Key, L, False)
                End If
            Next
        End If
        If L.Count - 1 > -1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Gives each lookup combo box its source table, its display column and its value column; the
    ''' employer box also receives a Dataselection from Get_SQL.
    ''' </summary>
    Public Sub Fill_Stammdaten()
        log.Writelog("PartnerDetails: Fill_Stammdaten", clsLog.Logtype.Information)
        cbboxNrAnrede.Table = "Anrede"
        cbboxNrAnrede.Displaymember = "Anrede_D"
        cbboxNrAnrede.Valuemember = "NRANREDE"
        cbboxNRTitel.Table = "Titel"
        cbboxNRTitel.Displaymember = "Titel_D"
        cbboxNRTitel.Valuemember = "NRTITEL"
        cbboxSprache.Table = "Sprache"
        cbboxSprache.Displaymember = "Sprachbezeichnung"
        cbboxSprache.Valuemember = "Sprachcode"
        cbboxStatus.Table = "Status"
        cbboxStatus.Displaymember = "Status"
        cbboxStatus.Valuemember = "nrstatus"
        cbboxNrGeschlecht.Table = "Geschlecht"
        cbboxNrGeschlecht.Displaymember = "Geschlecht"
        cbboxNrGeschlecht.Valuemember = "NrGeschlecht"
        cbboxNRArbeitgeber.Dataselection = DB.Get_SQL(1)
        cbboxNRArbeitgeber.Table = "Arbeitgeber"
        cbboxNRArbeitgeber.Displaymember = "Firmenname"
        cbboxNRArbeitgeber.Valuemember = "nrfirma"
        log.Writelog("PartnerDetails: Fill_Stammdaten Ende", clsLog.Logtype.Information)
    End Sub

    ''' <summary>
    ''' Copies the row for PatientNr into controls named TXT, CBBOX or DT plus the column name,
    ''' compared case-insensitively among the form's direct children only, then sets the
    ''' address-type checklist from the flag columns.
    ''' </summary>
    Public Sub Get_Data()
        Dim dr As DataRow
        Dim cl As DataColumn
        Dim ctrl As Control
        Dim o As Object
        Dim dt As DateTimePicker
        Dim col As String = Nothing
        Dim ctrlname As String = Nothing
        Try
            ' A row for PatientNr must exist. Rows(0) throws on an empty result, and Get_Data logs
            ' that error and passes it on.
            DB.Get_Tabledata("privat", " where nrprivat=" & PatientNr.ToString, "", "", False, Nothing)
            dr = DB.dsDaten.Tables(0).Rows(0)
            For Each cl In DB.dsDaten.Tables(0).Columns
                col = cl.ColumnName
                For Each ctrl In Me.Controls
                    ctrlname = ctrl.Name
                    log.Writelog("Partnerdtails: Get_Data: " & ctrl.Name, clsLog.Logtype.Information)
                    ' For example, column Name fills txtName with the value's text, so DBNull
                    ' becomes an empty string; Exit For stops at the first matching control.
                    If UCase(ctrl.Name) = ("TXT" & UCase(cl.ColumnName)) Then
                        log.Writelog("--Partnerdtails: Get_Data: " & ctrl.Name & " " & cl.ColumnName, clsLog.Logtype.Information)
                        ctrl.Text = dr(cl.ColumnName).ToString
                        Exit For
                    ElseIf UCase(ctrl.Name) = ("CBBOX" & UCase(cl.ColumnName)) Then
                        log.Writelog("--Partnerdtails: Get_Data: " & ctrl.Name & " " & cl.ColumnName, clsLog.Logtype.Information)
                        o = ctrl
                        Try
                            ' Late-bound through Object so that any combo type with SelectedValue
                            ' works; a value it rejects leaves the selection at -1.
                            o.SelectedValue = dr(cl.ColumnName)
                        Catch
                            o.SelectedValue = -1
                        End Try
                        Exit For
                    ElseIf UCase(ctrl.Name) = ("DT" & UCase(cl.ColumnName)) Then
                        log.Writelog("--Partnerdtails: Get_Data: " & ctrl.Name & " " & cl.ColumnName, clsLog.Logtype.Information)
                        dt = ctrl
                        Try
                            ' A value that cannot be converted, such as DBNull, blanks the picker
                            ' with a CustomFormat of one space, which Save_Data stores as null.
                            dt.Value = dr(cl.ColumnName)
                            dt.Format = DateTimePickerFormat.Short
                        Catch
                            dt.CustomFormat = " "
                            dt.Format = DateTimePickerFormat.Custom
                        End Try
                        Exit For
                    End If
                Next
                ' Flag columns map to checklist captions, for example gesvertreter to "Ges.
                ' Vertreter"; Set_Adresstype compares them ignoring case.
                Select Case LCase(cl.ColumnName)
                    Case "patient"
                        Set_Adresstype(cl.ColumnName, dr(cl.ColumnName).ToString)
                        log.Writelog("--Partnerdtails: Get_Data Set_Adresstyp: " & cl.ColumnName, clsLog.Logtype.Information)
                    Case "garant"
                        Set_Adresstype(cl.ColumnName, dr(cl.ColumnName).ToString)
                        log.Writelog("--Partnerdtails: Get_Data Set_Adresstyp: " & cl.ColumnName, clsLog.Logtype.Information)
                    Case "gesvertreter"
                        Set_Adresstype("Ges. Vertreter", dr(cl.ColumnName).ToString)
                        log.Writelog("--Partnerdtails: Get_Data Set_Adresstyp: " & cl.ColumnName, clsLog.Logtype.Information)
                    Case "hausarzt"
                        Set_Adresstype(cl.ColumnName, dr(cl.ColumnName).ToString)
                        log.Writelog("--Partnerdtails: Get_Data Set_Adresstyp: " & cl.ColumnName, clsLog.Logtype.Information)
                    Case "zahnarzt"
                        Set_Adresstype(cl.ColumnName, dr(cl.ColumnName).ToString)
                        log.Writelog("--Partnerdtails: Get_Data Set_Adresstyp: " & cl.ColumnName, clsLog.Logtype.Information)
                    Case "behandler"
                        Set_Adresstype(cl.ColumnName, dr(cl.ColumnName).ToString)
                        log.Writelog("--Partnerdtails: Get_Data Set_Adresstyp: " & cl.ColumnName, clsLog.Logtype.Information)
                    Case "dhpat"
                        Set_Adresstype("DH-Patient", dr(cl.ColumnName).ToString)
                        log.Writelog("--Partnerdtails: Get_Data Set_Adresstyp: " & cl.ColumnName, clsLog.Logtype.Information)
                    Case "nichtaufbieten"
                        Set_Adresstype("Nicht Aufbieten", dr(cl.ColumnName).ToString)
                        log.Writelog("--Partnerdtails: Get_Data Set_Adresstyp: " & cl.ColumnName, clsLog.Logtype.Information)
                    Case "nichtannehmen"
                        Set_Adresstype("Nicht annehmen", dr(cl.ColumnName).ToString)
                        log.Writelog("--Partnerdtails: Get_Data Set_Adresstyp: " & cl.ColumnName, clsLog.Logtype.Information)
                    Case "betreibung"
                        Set_Adresstype("Betreibung vorhanden", dr(cl.ColumnName).ToString)
                        log.Writelog("--Partnerdtails: Get_Data Set_Adresstyp: " & cl.ColumnName, clsLog.Logtype.Information)
                End Select
            Next
        Catch ex As Exception
            ' Logged and passed on, so the PatientNr setter neither clears the flag nor renames.
            log.Writelog("Privatdetails: Get_Data: " & ctrlname & " / " & col & " " & ex.Message, clsLog.Logtype.ApplError)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Checks the item whose caption equals feldname, ignoring case, when value converts to True
    ''' (for example "-1" or "True"), and unchecks it for "0" or "False". A value that cannot
    ''' convert, such as the empty text of DBNull, throws and is unchecked in the Catch. If no
    ''' caption matches, nothing changes.
    ''' </summary>
    Private Sub Set_Adresstype(ByVal feldname As Object, ByVal value As Object)
        Dim z As Integer
        For z = 0 To chklbAdresstyp.Items.Count - 1
            If UCase(chklbAdresstyp.Items(z).ToString) = UCase(feldname) Then
                Try
                    If value <> False Then
                        chklbAdresstyp.SetItemCheckState(z, CheckState.Checked)
                    Else
                        chklbAdresstyp.SetItemCheckState(z, CheckState.Unchecked)
                    End If
                Catch ex As Exception
                    chklbAdresstyp.SetItemCheckState(z, CheckState.Unchecked)
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reverses Get_Data: reloads the row for PatientNr, copies control values into it by the same
    ''' naming rule, stores the checklist state in the flag columns, stamps the change and writes it
    ''' back. Unlike in Get_Data, errors such as a missing row are not caught here and reach the
    ''' caller.
    ''' </summary>
    Public Sub Save_Data()
        Dim dr As DataRow
        Dim cl As DataColumn
        Dim ctrl As Control
        Dim o As Object
        Dim dt As DateTimePicker

        DB.Get_Tabledata("privat", " where nrprivat=" & PatientNr.ToString, "", "", False, Nothing)
        dr = DB.dsDaten.Tables(0).Rows(0)
        For Each cl In DB.dsDaten.Tables(0).Columns
            For Each ctrl In Me.Controls
                If UCase(ctrl.Name) = ("TXT" & UCase(cl.ColumnName)) Then
                    ' The creation and change timestamps are never taken from their text boxes;
                    ' Mutiert_am is set after the loop instead.
                    If UCase(ctrl.Name) <> "TXTMUTIERT_AM" And UCase(ctrl.Name) <> "TXTERSTELLT_AM" Then
                        dr(cl.ColumnName) = ctrl.Text
                        Exit For
                    End If
                ElseIf UCase(ctrl.Name) = ("CBBOX" & UCase(cl.ColumnName)) Then
                    o = ctrl
                    Try
                        dr(cl.ColumnName) = o.selectedvalue
                    Catch ex As Exception
                        ' A failed read stores 0, whereas Get_Data falls back to -1.
                        dr(cl.ColumnName) = 0
                    End Try
                    Exit For
                ElseIf UCase(ctrl.Name) = ("DT" & UCase(cl.ColumnName)) Then
                    dt = ctrl
                    dr(cl.ColumnName) = If(dt.Format = DateTimePickerFormat.Custom, DBNull.Value, CObj(dt.Value))
                    Exit For
                End If
            Next
            Select Case LCase(cl.ColumnName)
                Case "patient"
                    ' Replaces whatever the loop copied with the checklist state returned by
                    ' Get_Adresstype.
                    dr(cl.ColumnName) = Get_Adresstype(cl.ColumnName, dr(cl.ColumnName))
                Case "garant"
                    dr(cl.ColumnName) = Get_Adresstype(cl.ColumnName, dr(cl.ColumnName))
                Case "gesvertreter"
                    dr(cl.ColumnName) = Get_Adresstype("Ges. Vertreter", dr(cl.ColumnName))
                Case "hausarzt"
                    dr(cl.ColumnName) = Get_Adresstype(cl.ColumnName, dr(cl.ColumnName))
                Case "zahnarzt"
                    dr(cl.ColumnName) = Get_Adresstype(cl.ColumnName, dr(cl.ColumnName))
                Case "behandler"
                    dr(cl.ColumnName) = Get_Adresstype(cl.ColumnName, dr(cl.ColumnName))
                Case "dhpat"
                    dr(cl.ColumnName) = Get_Adresstype("DH-Patient", dr(cl.ColumnName))
                Case "nichtaufbieten"
                    dr(cl.ColumnName) = Get_Adresstype("nicht aufbieten", dr(cl.ColumnName))
                Case "nichtannehmen"
                    dr(cl.ColumnName) = Get_Adresstype("nicht annehmen", dr(cl.ColumnName))
                Case "betreibung"
                    dr(cl.ColumnName) = Get_Adresstype("Betreibung vorhanden", dr(cl.ColumnName))
            End Select

        Next
        ' Stamped after the loop so that nothing copied from the controls can replace the change
        ' time and user.
        dr("Mutiert_am") = Now()
        dr("mutierer") = Globals.ActUser
        DB.Update_Data()
        HasChanges = False
    End Sub

    ''' <summary>
    ''' Returns -1 for a checked item and 0 for an unchecked one, because True multiplied by 1 is -1
    ''' in Visual Basic. If no caption matches, the loop ends and the Integer default 0 is returned;
    ''' an exception gives -1.
    ''' </summary>
    Private Function Get_Adresstype(ByVal feldname As Object, ByVal value As Object) As Integer
        Dim z As Integer
        Try
            For z = 0 To chklbAdresstyp.Items.Count - 1
                If UCase(chklbAdresstyp.Items(z).ToString) = UCase(feldname) Then
                    Return chklbAdresstyp.GetItemChecked(z) * 1
                End If
            Next
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function Create_new()
    End Function
#End Region

    
    ''' <summary>
    ''' Rebuilds the letter salutation when salutation, title, first name or surname loses focus.
    ''' Only "Frau" gives the feminine form; any other or empty choice gives "Sehr geehrter Herr".
    ''' For example, Frau with title Dr. and surname X gives "Sehr geehrte Frau Dr. X". The first
    ''' name triggers the rebuild but is not part of the text.
    ''' </summary>
    Private Sub cbboxNrAnrede_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbboxNrAnrede.Leave, cbboxNRTitel.Leave, txtVorname.Leave, txtName.Leave
        Dim brief As String = txtBriefanrede.Text
        Dim neu As String
        If cbboxNrAnrede.Text = "Frau" Then
            neu = "Sehr geehrte Frau "
            If cbboxNRTitel.Text <> "" Then
                neu = neu & cbboxNRTitel.Text & " "
            End If
            neu = neu & txtName.Text
        Else
            neu = "Sehr geehrter Herr "
            If cbboxNRTitel.Text <> "" Then
                neu = neu & cbboxNRTitel.Text & " "
            End If
            neu = neu & txtName.Text
        End If
        ' The salutation box is overwritten whenever it differs, so a hand-edited salutation is
        ' replaced on leaving these fields.
        If brief <> neu Then
            txtBriefanrede.Text = neu
        End If

    End Sub

    Private Sub dtgebdat_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgebdat.ValueChanged, dtGueltigab.ValueChanged, dtgueltigbis.ValueChanged
        ' Picking a date makes a blanked picker show it again.
        sender.Format = DateTimePickerFormat.Short
    End Sub

    ''' <summary>
    ''' Fills the place from the postal code only when the place is empty, so a place already
    ''' entered is kept.
    ''' </summary>
    Private Sub txtPLZ_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPLZ.Leave
        If txtOrt.Text = "" Then
            txtOrt.Text = IntTables.GetOrt(txtPLZ.Text)
        End If
    End Sub
End Class
