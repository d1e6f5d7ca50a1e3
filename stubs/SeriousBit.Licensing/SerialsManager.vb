' Stand-in for SeriousBit.Licensing's SerialsManager, a licence check that no registry serves.
' It keeps the members CytaLin calls and, standing in for a licence check, refuses every key.
Namespace SeriousBit.Licensing

    Public Class SerialsManager
        Private m_sPublicKey As String

        Public Sub New(ByVal sName As String, ByVal sLicense As String)
        End Sub

        Public Property PublicKey() As String
            Get
                Return m_sPublicKey
            End Get
            Set(ByVal value As String)
                m_sPublicKey = value
            End Set
        End Property

        Public Function IsValid(ByVal sSerial As String) As Boolean
            Return False
        End Function
    End Class

End Namespace
