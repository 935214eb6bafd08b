' Exposes the time-clock connection string from the application's settings as a read-only property
' of a configuration section.
Imports System.Configuration

Public Class AppConfiguration
    Inherits ConfigurationSection

    <ConfigurationProperty("ConnectionString")> Public ReadOnly Property ConnectionString() As String
        Get
            Return My.Settings.TimeClockConnectionString
        End Get
    End Property

End Class
