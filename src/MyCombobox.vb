''' <summary>
''' ComboBox whose Table setter fills the list from the shared IntTables.Inttables cache, loading
''' through clsDB only when no cached table has the lookup name. That name is TableAlias if set,
''' otherwise the table name, so set Dataselection and TableAlias before Table. Displaymember and
''' Valuemember pass straight to the base control, while SelectedValue and Text shadow the base
''' members and keep a string copy.
''' </summary>
Public Class MyCombobox
  Inherits System.Windows.Forms.ComboBox
  Dim db As New clsDB
  Dim m_sql As String
  Dim M_TableAlias As String = ""
  Dim m_table As String
  Dim m_displaymember As String
  Dim m_valuememeber As String
  Dim m_selectedvalue As String
  Dim m_text As String
  Public Property Dataselection() As String
    Get
      Return m_sql
    End Get
    Set(ByVal value As String)
      m_sql = value
    End Set
  End Property
  Public Property TableAlias() As String
    Get
      Return M_TableAlias
    End Get
    Set(ByVal value As String)
      M_TableAlias = value
    End Set
  End Property
  ''' <summary>
  ''' gibt eine kopie der Inttables Tabelle  oder filtert die Daten 
  ''' </summary>
  Public Property Table() As String
    Get
      Return m_table
    End Get
    Set(ByVal value As String)
      m_table = value
      db.dsDaten.Tables.Clear()
      ' Any exception while loading or binding is caught and ignored, so the combo can end up
      ' empty.
      Try
        Dim inInttables As Boolean = False
        For Each gm_intdt As DataTable In IntTables.Inttables.Tables 'ich hole mir die Tabelle wenn sie nicht in den Inttables ist.
          If TableAlias <> "" Then
            If gm_intdt.TableName = TableAlias Then
              inInttables = True
            End If
          Else

            If gm_intdt.TableName = value Then
              inInttables = True
            End If
          End If

        Next

        If inInttables = False Then
          If Dataselection <> "" Then
            ' With a custom selection, the where argument stays blank and Dataselection is passed
            ' instead; without one, only rows with aktiv=1 are loaded.
            db.Get_Tabledata(value, " ", Dataselection, "", False, Nothing)

          Else
            db.Get_Tabledata(value, " where aktiv=1", "", "", False, Nothing)

          End If

          If TableAlias <> "" Then
            ' Caching under the alias lets two combos keep different selections of the same table
            ' side by side, one under the alias and one under the plain name.
            db.dsDaten.Tables(0).TableName = TableAlias
          Else
            db.dsDaten.Tables(0).TableName = value
          End If
          IntTables.Inttables.Tables.Add(db.dsDaten.Tables(0).Copy) ' hier wird jede Tabelle nur einmmal eingelesen 
        End If ' wenn InTable false 
        If TableAlias <> "" Then
          Me.DataSource = IntTables.Inttables.Tables(TableAlias) 'dann die kopie  zuweisen ....Ist schneller(2.1.2015)

        Else
          Me.DataSource = IntTables.Inttables.Tables(value) ' dann die kopie  zuweisen ....Ist schneller(2.1.2015)

        End If

      Catch ex As Exception

      End Try

    End Set


  End Property
  Public Property Displaymember() As String
    Get
      Return m_displaymember
    End Get
    Set(ByVal value As String)
      m_displaymember = value
      MyBase.DisplayMember = m_displaymember
    End Set
  End Property
  Public Property Valuemember() As String
    Get
      Return m_valuememeber
    End Get
    Set(ByVal value As String)
      m_valuememeber = value
      MyBase.ValueMember = m_valuememeber
    End Set
  End Property
  Public Overloads Property SelectedValue() As Object
    Get

      ' CType turns a numeric value such as 5 into "5", so the getter returns a String or Nothing.
      m_selectedvalue = CType(MyBase.SelectedValue, String)

      Return m_selectedvalue
    End Get
    Set(ByVal value As Object)
      Try
        m_selectedvalue = CType(value, String)
      Catch ex As Exception
        ' If the value can't be converted, the cached copy becomes "-1", but the base control
        ' still receives the original value.
        m_selectedvalue = CType(-1, String)
      End Try
      MyBase.SelectedValue = value
    End Set
  End Property
  Public Overloads Property Text() As String
    Get

      m_text = MyBase.Text

      Return m_text
    End Get
    Set(ByVal value As String)
      m_text = value
      MyBase.Text = value
    End Set
  End Property

End Class
