''' <summary>
''' Checks the notification rules expected of CountryName using callbacks that record what they
''' receive: a new value notifies once and a repeated identical value not at all, a callback
''' subscribed twice runs twice per change, and a forced notification reports the current value
''' while an unknown name produces nothing. The third test assigns before subscribing, so only
''' forced calls are recorded.
''' </summary>
Public Class GlobalVariablesTests

    <Fact>
    Public Sub WritingANewCountryNameNotifiesOnceAndTheSameValueNotAtAll()
        Dim seen = ""
        SubscribeToPropertyChanged(Sub(name, value) seen &= $"{name}={value};")
        CountryName = "Spain"
        CountryName = "Spain"
        Assert.Equal("CountryName=Spain;", seen)
    End Sub

    <Fact>
    Public Sub SubscribingTwiceDeliversEveryChangeTwice()
        Dim count = 0
        Dim callback As Action(Of String, Object) = Sub(name, value) count += 1
        SubscribeToPropertyChanged(callback)
        SubscribeToPropertyChanged(callback)
        CountryName = "Portugal"
        Assert.Equal(2, count)
    End Sub

    <Fact>
    Public Sub ForcingNotifiesAPropertyWithItsValueAndAnUnknownNameNotAtAll()
        CountryName = "Italy"
        Dim seen = ""
        SubscribeToPropertyChanged(Sub(name, value) seen &= $"{name}={value};")
        ForceNotifyPropertyChanged("NoSuchProperty")
        ForceNotifyPropertyChanged("CountryName")
        Assert.Equal("CountryName=Italy;", seen)
    End Sub

End Class
