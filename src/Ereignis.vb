''' <summary>
''' Timed race event linked to a driver and lap, ordered by its Zeit so that sorting a collection of
''' events puts them in chronological order.
''' </summary>
Public Class Ereignis
    Implements IComparable

    Property ID As Integer
    Property Bezeichnung As String
    Property Bezeichnung_Lang As String
    Property Zeit As Long
    Property IndexFahrerArray As Integer
    Property FahrerID As Integer
    Property Runde As Integer

    ''' <summary>
    ''' Time remaining until the event, e.g. Zeit 120 with akt_Minute 100 gives 20; negative once
    ''' passed.
    ''' </summary>
    Function GetTimeLeft(ByVal akt_Minute) As Double
        Return Zeit - akt_Minute
    End Function

    ''' <summary>
    ''' Any non-Ereignis argument throws; equal Zeit values compare as 0.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        If Not (TypeOf obj Is Ereignis) Then
            Throw New Exception("Object is not MyObject")
        End If
        Dim e As Ereignis = CType(obj, Ereignis)
        Return Me.Zeit.CompareTo(e.Zeit)
    End Function
End Class
