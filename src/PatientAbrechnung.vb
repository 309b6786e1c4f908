''' <summary>
''' Billing tab of the patient window: the billing defaults of the privat row (nrrgtyp, rabatt,
''' estyp) that each new treatment copies.
''' </summary>
Public Class PatientAbrechnung
    ''' <summary>
    ''' Number of the privat row shown; both loading and saving select by it.
    ''' </summary>
    Private m_patientnr As Integer
    Private m_haschanges As Boolean
    Private DB As New clsDB
    Private log As New clsLog
    ''' <summary>
    ''' The shared handler from Globals, so a PatSaved raised by any part of the program reaches
    ''' this tab.
    ''' </summary>
    Private WithEvents evh As Generic_Event_Handler = Globals.EVH

    Public Property PatientNr() As Integer
        Get
            Return m_patientnr
        End Get
        Set(ByVal Value As Integer)
            ' Stored first because Load_Row reads PatientNr; a loading error is logged, not
            ' rethrown, so the fields may keep the previous patient's values.
            m_patientnr = Value
            Try
                Fill_Stammdaten()
                Get_Data()
            Catch ex As Exception
                log.Writelog("PatientAbrechnung: Property PatientNr: " & ex.Message, clsLog.Logtype.ApplError)
            End Try
            ' Loading fires the change handlers, so the flag is cleared afterwards.
            HasChanges = False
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

    ''' <summary>
    ''' Only a save of this tab's patient writes; saves for other patients are ignored.
    ''' </summary>
    Private Sub evh_PatSaved(ByVal Nr As Integer) Handles evh.PatSaved
        If Nr = PatientNr Then
            Save_Data()
        End If
    End Sub

    Private Sub ChangesMade(ByVal sender As Object, ByVal e As EventArgs) Handles cbboxnrrgtyp.SelectedValueChanged, txtrabatt.TextChanged, cbboxestyp.SelectedValueChanged
        HasChanges = True
    End Sub

    ''' <summary>
    ''' The setter calls this before Get_Data, so each box knows its table, display and value
    ''' columns before its SelectedValue is set; estyp lists only active rows.
    ''' </summary>
    Public Sub Fill_Stammdaten()
        cbboxnrrgtyp.TableAlias = "RGTYP_BH"
        cbboxnrrgtyp.Table = "RGTyp"
        cbboxnrrgtyp.Displaymember = "bezd"
        cbboxnrrgtyp.Valuemember = "nrrgtyp"
        cbboxestyp.Dataselection = "Select * FROM ESTYP WHERE AKTIV=1"
        cbboxestyp.TableAlias = "ESTYP_BH"
        cbboxestyp.Table = "ESTyp"
        cbboxestyp.Displaymember = "estyp"
        cbboxestyp.Valuemember = "nrestyp"
    End Sub

    Private Sub Load_Row()
        DB.Get_Tabledata("privat", "", "select * from privat where nrprivat=@nrprivat", PatientNr.ToString, False, Nothing)
    End Sub

    Public Sub Get_Data()
        Dim o As Object
        Load_Row()
        ' With no privat row of this number, Rows(0) throws; when called from the setter this is
        ' only logged.
        Dim dr As DataRow = DB.dsDaten.Tables(0).Rows(0)
        ' Bound by name: TXT or CBBOX plus the column name.
        For Each cl As DataColumn In DB.dsDaten.Tables(0).Columns
            For Each ctrl As Control In Me.Controls
                ' Names match upper-cased, so txtRabatt binds column rabatt; controls matching no
                ' column keep their contents.
                If UCase(ctrl.Name) = "TXT" & UCase(cl.ColumnName) Then
                    ctrl.Text = dr(cl.ColumnName).ToString
                ElseIf UCase(ctrl.Name) = "CBBOX" & UCase(cl.ColumnName) Then
                    o = ctrl
                    Try
                        o.SelectedValue = dr(cl.ColumnName)
                    Catch
                        o.SelectedValue = -1
                    End Try
                End If
            Next
        Next
    End Sub

    Public Sub Save_Data()
        Dim o As Object
        ' Rereads the row before copying the controls in, so the write goes over the current
        ' database values rather than those loaded when the tab opened.
        Load_Row()
        Dim dr As DataRow = DB.dsDaten.Tables(0).Rows(0)
        For Each cl As DataColumn In DB.dsDaten.Tables(0).Columns
            For Each ctrl As Control In Me.Controls
                If UCase(ctrl.Name) = "TXT" & UCase(cl.ColumnName) Then
                    dr(cl.ColumnName) = ctrl.Text
                ElseIf UCase(ctrl.Name) = "CBBOX" & UCase(cl.ColumnName) Then
                    o = ctrl
                    Try
                        ' A box whose SelectedValue can't be stored writes 0 instead.
                        dr(cl.ColumnName) = o.SelectedValue
                    Catch ex As Exception
                        dr(cl.ColumnName) = 0
                    End Try
                End If
            Next
        Next
        ' Change time and user are stamped on every save, even when no control changed a value.
        dr("Mutiert_am") = Now()
        dr("mutierer") = Globals.ActUser
        DB.Update_Data()
        HasChanges = False
    End Sub
End Class
