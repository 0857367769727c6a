''' <summary>
''' Das Adressbuch: eine Tabelle "Adressen" mit den Spalten, die die Eingabefelder, die Listen und
''' der Serienbrief verwenden. Gespeichert wird es mit WriteXml und gelesen mit ReadXml.
''' </summary>
Public Class DataSetAdressen
    Inherits System.Data.DataSet

    Public Sub New()
        Me.DataSetName = "DataSetAdressen"
        Dim tabelle As New DataTable("Adressen")
        For Each spalte As String In New String() {"Anrede", "Firma", "Vorname", "Nachname", "Position", "Postfach", "Straße", "Land", "Postleitzahl", "Ort", "Kategorie", "Listenanzeige"}
            tabelle.Columns.Add(spalte, GetType(String))
        Next
        tabelle.Columns.Add("Erstelldatum", GetType(Date))
        tabelle.Columns.Add("Tag", GetType(String))
        Me.Tables.Add(tabelle)
    End Sub

End Class
