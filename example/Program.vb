''' <summary>
''' Prints property changes to the console while assigning each argument to CountryName in turn,
''' then forces two notifications, one for an unknown name.
''' </summary>
Module Program

    Sub Main(args As String())
        SubscribeToPropertyChanged(Sub(name, value) Console.WriteLine($"{name} = {value}"))
        For Each country In args
            CountryName = country
        Next
        ForceNotifyPropertyChanged("CountryName")
        ForceNotifyPropertyChanged("NoSuchProperty")
    End Sub

End Module
