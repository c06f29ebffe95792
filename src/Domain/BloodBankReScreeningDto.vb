Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Holds one screening; InsertReScreeningInfo writes ScreenedStatus to both the history row and
    ''' the bag's issuestatus.
    ''' </summary>
    Public Class BloodBankReScreeningDto
        Public Property BagNo As String
        Public Property ScreenDate As DateTime
        Public Property ScreenedStatus As String
        Public Property Remarks As String
        Public Property User As String
    End Class
End Namespace
