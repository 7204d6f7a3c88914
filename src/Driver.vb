''' <summary>
''' Serializable record of one race participant, with a helper that formats the name according to a
''' chosen pattern.
''' </summary>
<Serializable()> _
Public Class Driver
    Property Vorname As String
    Property Name As String
    Property Startnummer As Integer
    Property Startzeit As Long
    Property Strafminuten As Integer
    Property OutOfRace As Boolean

    ''' <summary>
    ''' Muster 1 yields "Name, Vorname", 2 only Name, 3 only Vorname; any other value returns "xxx".
    ''' </summary>
    Function GetName(ByVal Muster As Integer) As String
        Select Case Muster
            Case 1
                Return Name & ", " & Vorname
            Case 2
                Return Name
            Case 3
                Return Vorname
        End Select
        Return "xxx"
    End Function

End Class
