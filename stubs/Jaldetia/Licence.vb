' Stand-in for the licence part of the maker's libraries: subscription, dongle, licence manager, splash.
' It always refuses: no subscription days, no dongle, no key can be entered.
Namespace JaldetiaTools
    Partial Public Class Project
        Public ReadOnly Security As New SecurityKey
        Public ForceLicenseDeactivation As Boolean

        Public ReadOnly Property Subscription_DatesLeft As Integer
            Get
                Return 0
            End Get
        End Property

        ' No subscription is found for any key.
        Public Sub CheckSubscription(ByVal code As String, ByVal keys As IList, ByVal values As IList, ByVal app As String, ByVal version As String)
        End Sub

        ''' <summary>
        ''' Shows the licence state of this machine; no key can be entered here.
        ''' </summary>
        Public Sub ShowLicenseManager(ByVal isLicensed As Boolean, ByVal activationCode As String, ByVal keys As IList, ByVal values As IList, ByVal productKeys As String, ByVal app As String, ByVal version As String)
            MsgBox(app & " " & version & vbNewLine & "Licensed: " & isLicensed & vbNewLine & "Product keys: " & productKeys & vbNewLine & "Activation code: " & activationCode, MsgBoxStyle.Information, "License Manager")
        End Sub

        Public Sub ShowDeactivationConfirmation(ByVal activationCode As String, ByVal text As String)
            MsgBox(text & vbNewLine & "Activation code: " & activationCode, MsgBoxStyle.Information, "License Manager")
        End Sub

        ''' <summary>
        ''' A start-up window with the program's name, version and licence message, closing by itself.
        ''' </summary>
        Public Sub ShowSplash(ByVal app As String, ByVal description As String, ByVal version As String, ByVal message As String)
            Dim f As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.CenterScreen, .Size = New Size(360, 120), .ShowInTaskbar = False, .TopMost = True}
            f.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Text = app & " " & version & vbNewLine & description & vbNewLine & vbNewLine & message})
            Dim t As New Timer With {.Interval = 3000}
            AddHandler t.Tick, Sub()
                                   t.Dispose()
                                   f.Close()
                               End Sub
            f.Show() : t.Start()
        End Sub
    End Class

    Public Class SecurityKey
        Public LicenseRequiresDongle As Boolean

        ''' <summary>
        ''' Checks for the hardware key of the program: none is plugged in.
        ''' </summary>
        Public Function _StartupKey(ByVal app As String, ByVal password As String, ByVal productCode As Integer) As Boolean
            Return False
        End Function
    End Class
End Namespace
