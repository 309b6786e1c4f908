' Loads the KG rows whose nrprivat matches the patient number, newest date first, into the C1KG
' grid and refreshes its column titles.
Imports DevComponents.DotNetBar
Public Class Krankengeschichte
  Dim db As New clsDB
  Dim m_patientnr As Integer
  Dim spalten As New Tabellenspalte

  Public Property Patientnr As Integer
    Get
      Return m_patientnr
    End Get
    Set(value As Integer)
      m_patientnr = value
      ' Every assignment reloads from the database, even when the number is unchanged.
      Refresh_KG()
    End Set
  End Property

  Sub Refresh_KG()
    db.Get_Tabledata("KG", "where nrprivat=" & Patientnr.ToString & " order by datum desc", "", "", False, Nothing)
    C1KG.DataSource = Nothing
    C1KG.DataSource = db.dsDaten.Tables(0)
    C1KG.DataMember = db.dsDaten.Tables(0).TableName
    spalten.Spaltentitel_aktualisieren(C1KG, db.dsDaten.Tables(0).TableName, db.dsDaten.Tables(0), True)

  End Sub

End Class
