Imports AICore_General
Imports AICore_Data

''' <summary>
''' Diplomacy rules. An empire's name is one of the EmpireTitles rows joined to the race name: a
''' title whose Prefix flag is set may stand before the name ("Hegemony of Zorak"), one whose Suffix
''' flag is set after it ("Zorak Hegemony"); with both set a die picks the place.
''' </summary>
Public Class aiDiplomacy

    ''' <summary>
    ''' Returns an empire name for the race, or the title alone while no race is set (an empty
    ''' name). Returns an empty string when the EmpireTitles table holds no rows.
    ''' </summary>
    Public Shared Function GenerateEmpireName(raceName As String) As String
        Dim oTitles As New crudEmpireTitles
        oTitles.ReadEmpireTitles(queryType.AllRecords)
        If oTitles.Title.Count = 0 Then Return ""

        Dim oDice As New aiDice(oTitles.Title.Count, 1, -1)
        Dim iPick As Integer = oDice.Roll
        Dim sTitle As String = oTitles.Title(iPick)
        If String.IsNullOrEmpty(raceName) Then Return sTitle

        Dim bPrefix As Boolean = oTitles.Prefix(iPick) <> 0
        If bPrefix And oTitles.Suffix(iPick) <> 0 Then
            oDice = New aiDice(2, 1, 0)
            bPrefix = (oDice.Roll = 1)
        End If
        If bPrefix Then
            Return sTitle & " of " & raceName
        Else
            Return raceName & " " & sTitle
        End If
    End Function
End Class
