Imports System.Web.Services.Protocols

''' <summary>
''' The registration service, reached at the address that this assembly's .config gives, where
''' the stand-in in stubs/DorneVexHost listens when a test starts it.
''' </summary>
Public Class OnlineCheckTests
    ' Read through the client: under Mono, once a client is made, ConfigurationManager no longer
    ' sees this assembly's .config.
    Private ReadOnly port As Integer = New Uri(New dornevex.DorneVex().Url).Port

    <Fact>
    Public Sub TheStartFindsTheServiceOnline()
        Dim listener As Net.HttpListener = Global.DorneVexHost.DorneVexHost.Listen(port)
        AppHelper.testconn = False
        Try
            Using f As Form1 = StartForm()
                Assert.True(WaitFor(Function() AppHelper.testconn))
            End Using
        Finally
            listener.Close()
        End Try
    End Sub

    <Fact>
    Public Sub WithNothingListeningTheStartStaysOffline()
        AppHelper.testconn = True
        Using f As Form1 = StartForm()
            Assert.True(WaitFor(Function() Not AppHelper.testconn))
        End Using
    End Sub

    <Fact>
    Public Sub TheServiceRefusesRegistration()
        Dim listener As Net.HttpListener = Global.DorneVexHost.DorneVexHost.Listen(port)
        Try
            Assert.Throws(Of SoapException)(Sub() Call New dornevex.DorneVex().RegisterFirst("machine"))
        Finally
            listener.Close()
        End Try
    End Sub
End Class
