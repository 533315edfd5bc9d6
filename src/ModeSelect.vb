''' <summary>
''' Picks a pricing tier from the text typed into the password box, stores it per language under the
''' current user's registry key, applies it to the Language settings and refreshes the main
''' control's discount box before closing. GetRegisteredPricingVersion reads the stored tier back
''' for the current language and applies Standard whenever the read throws.
''' </summary>
Public Class ModeSelect
    Inherits LanguageHandlingForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnEnter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        Dim newPricingVersion As DRALAREN_Damper_Selector.Languages.Language.PricingVersion = DRALAREN_Damper_Selector.Languages.Language.PricingVersion.Standard
        ' Text matching neither string keeps the Standard tier, so an empty or wrong entry still
        ' closes the dialog and applies Standard.
        If tbPassword.Text = "VIP_PASSWORD_PLACEHOLDER" Then
            newPricingVersion = DRALAREN_Damper_Selector.Languages.Language.PricingVersion.VIP
        ElseIf tbPassword.Text = "RESELLER_PASSWORD_PLACEHOLDER" Then
            newPricingVersion = DRALAREN_Damper_Selector.Languages.Language.PricingVersion.Reseller
        End If

        RegisterPricingVersion(newPricingVersion)
        DRALAREN_Damper_Selector.Languages.Language.SetPricingVersion(newPricingVersion)
        ' The discount is read only after SetPricingVersion, so it shows whatever CustomerDiscount
        ' holds once the new tier is applied.
        MainUserControl.Default.tbDiscount.Text = Convert.ToString(DRALAREN_Damper_Selector.Languages.Language.CustomerDiscount)

        Me.Close()
    End Sub

    Private Sub RegisterPricingVersion(ByVal pricingVerion As DRALAREN_Damper_Selector.Languages.Language.PricingVersion)
        Try
            Dim registryKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Obrevel\Obrevel DRALAREN selector")
            ' The value name ends with the current language, so each language keeps its own tier;
            ' the enum is saved as its integer value.
            registryKey.SetValue("PricingVersion" & DRALAREN_Damper_Selector.Languages.Language.GetCurrentLanguage(), CInt(pricingVerion))
            registryKey.Close()
        Catch ex As Exception
            ' A registry failure is only reported; the tier is still applied for this session.
            MessageBox.Show("Failed to permanently set the pricing version, the value will disappear after update " & vbLf & ex.Message)
        End Try
    End Sub

    Public Overloads Shared Sub GetRegisteredPricingVersion()
        Try
            Dim registryKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Obrevel\Obrevel DRALAREN selector")
            If registryKey Is Nothing Then
                DRALAREN_Damper_Selector.Languages.Language.SetPricingVersion(DRALAREN_Damper_Selector.Languages.Language.PricingVersion.Standard)
            Else
                ' A missing value makes GetValue return Nothing, which DirectCast turns into the
                ' enum's zero value; a stored value that is not an Integer makes the cast throw,
                ' and the Catch applies Standard.
                DRALAREN_Damper_Selector.Languages.Language.SetPricingVersion(DirectCast(registryKey.GetValue("PricingVersion" & DRALAREN_Damper_Selector.Languages.Language.GetCurrentLanguage()), DRALAREN_Damper_Selector.Languages.Language.PricingVersion))
            End If
        Catch
            DRALAREN_Damper_Selector.Languages.Language.SetPricingVersion(DRALAREN_Damper_Selector.Languages.Language.PricingVersion.Standard)
        End Try
    End Sub

End Class
