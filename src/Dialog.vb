''' <summary>
''' Base control for the license pages: subclasses override Title, and Passport builds a
''' registry-sourced certificate on first read unless one was assigned.
''' </summary>
Public Class Dialog
    Inherits System.Windows.Forms.UserControl


    Private _Passport As PassportCertificate = Nothing
    Public Sub New()

    End Sub

    Public Overridable ReadOnly Property Title() As String
        Get
            Return ""
        End Get
    End Property

    Public Property Passport() As PassportCertificate
        Get
            ' A certificate assigned earlier is kept, and the registry one is built only while
            ' none is set.
            If _Passport Is Nothing Then
                _Passport = New PassportCertificate(PassportSourceType.Registry)
            End If
            Return _Passport
        End Get
        Set(ByVal value As PassportCertificate)
            _Passport = value
        End Set
    End Property
End Class
