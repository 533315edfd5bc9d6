Namespace Global.DRALAREN_Damper_Selector.Languages

    ''' <summary>
    ''' The program's strings by number and the customer discount of each pricing level, read from
    ''' the current language's file in the Languages folder beside the program: one line an entry,
    ''' its key and its value separated by a tab.
    ''' </summary>
    Public Class Language

        Public Enum PricingVersion
            Standard = 0
            VIP = 1
            Reseller = 2
        End Enum

        Private Shared currentLanguage As String = "English"
        Private Shared currentPricingVersion As PricingVersion = PricingVersion.Standard
        Private Shared table As Dictionary(Of String, String)

        Public Shared Function GetCurrentLanguage() As String
            Return currentLanguage
        End Function

        Public Shared Function GetString(ByVal number As Integer) As String
            Return Entries()(CStr(number))
        End Function

        Public Shared Sub SetPricingVersion(ByVal pricingVersion As PricingVersion)
            currentPricingVersion = pricingVersion
        End Sub

        ''' <summary>
        ''' The discount of the current pricing level in whole percent, kept under the level's name.
        ''' </summary>
        Public Shared ReadOnly Property CustomerDiscount() As Integer
            Get
                Return CInt(Entries()(currentPricingVersion.ToString))
            End Get
        End Property

        Private Shared Function Entries() As Dictionary(Of String, String)
            If table Is Nothing Then
                table = New Dictionary(Of String, String)
                For Each line As String In IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Languages", currentLanguage & ".txt"))
                    Dim entry() As String = line.Split(ControlChars.Tab)
                    table(entry(0)) = entry(1)
                Next
            End If
            Return table
        End Function
    End Class
End Namespace
