''' <summary>
''' Carries the CheckMinutes and Stayontop settings as strings, returned exactly as stored without
''' parsing; the empty constructor leaves both Nothing until set.
''' </summary>
Public Class clsSettings
    Private cStrCheckMinutes As String
    Private cStrStayontop As String

    Public Property CheckMinutes() As String
        Get
            Return cStrCheckMinutes
        End Get

        Set(ByVal iCheckMinutes As String)
            cStrCheckMinutes = iCheckMinutes
        End Set

    End Property
    Public Property Stayontop() As String
        Get
            Return cStrStayontop
        End Get

        Set(ByVal iStayontop As String)
            cStrStayontop = iStayontop
        End Set
    End Property

    Public Sub New()

    End Sub

    Public Sub New(ByVal iCheckMinutes As String, ByVal iStayontop As String)
        ' Assigns via the property setters, as later updates do.
        CheckMinutes = iCheckMinutes
        Stayontop = iStayontop
    End Sub

End Class
