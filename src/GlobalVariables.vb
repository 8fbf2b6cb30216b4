''' <summary>
''' Keeps two program-wide string settings and announces real changes. Each setter stores the value
''' through SetIfChanged and raises the private PropertyChanged event with the property name and new
''' value only when the value differs. Outside code listens through SubscribeToPropertyChanged.
''' </summary>
Public Module GlobalVariables
    Private Delegate Sub PropertyChangedHandler(ByVal propertyName As String, ByVal propertyValue As Object)

    Private Event PropertyChanged As PropertyChangedHandler

    Private _strSupportTeam As String = Nothing

    Private _strSSFolder As String = Nothing

    Public Property strSupportTeam As String
        Get
            Return _strSupportTeam
        End Get
        Set(ByVal value As String)
            If SetIfChanged(value, _strSupportTeam) Then
                RaiseEvent PropertyChanged("strSupportTeam", value)
            End If
        End Set
    End Property

    Public Property strSSFolder As String
        Get
            Return _strSSFolder
        End Get
        Set(ByVal value As String)
            If SetIfChanged(value, _strSSFolder) Then
                RaiseEvent PropertyChanged("strSSFolder", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the type's default equality, so strings are compared ordinally and case-sensitively,
    ''' and setting Nothing over Nothing returns False.
    ''' </summary>
    Friend Function SetIfChanged(Of T)(ByVal value As T, ByRef field As T) As Boolean
        If Not EqualityComparer(Of T).Default.Equals(value, field) Then
            field = value
            Return True
        End If
        Return False
    End Function

    Friend Sub SubscribeToPropertyChanged(ByVal callback As Action(Of String, Object))
        ' Every call adds another wrapping handler, so subscribing one callback twice runs it
        ' twice per change.
        AddHandler PropertyChanged, Sub(name As String, value As Object) callback(name, value)
    End Sub
End Module
