''' <summary>
''' Checks the change notifications behind strSupportTeam and strSSFolder. The first test expects
''' one callback per real change, in assignment order, with a repeated identical assignment staying
''' silent. The second expects a callback subscribed twice to run twice for a single assignment, so
''' repeated subscriptions are not merged.
''' </summary>
Public Class GlobalVariablesTests
    <Fact>
    Public Sub ChangesNotifyAndSameValueDoesNot()
        Dim seen As New List(Of String)
        SubscribeToPropertyChanged(Sub(name As String, value As Object) seen.Add(name & "=" & value))
        strSupportTeam = "Team" : strSupportTeam = "Team"
        strSSFolder = "/shots" : strSSFolder = "/shots"
        Assert.Equal("Team", strSupportTeam)
        Assert.Equal("/shots", strSSFolder)
        Assert.Equal({"strSupportTeam=Team", "strSSFolder=/shots"}, seen)
    End Sub

    <Fact>
    Public Sub CallbackSubscribedTwiceRunsTwice()
        Dim count As Integer = 0
        Dim callback As Action(Of String, Object) = Sub(name As String, value As Object) count += 1
        SubscribeToPropertyChanged(callback)
        SubscribeToPropertyChanged(callback)
        strSupportTeam = "Twice"
        Assert.Equal(2, count)
    End Sub
End Class
