Namespace Global.DRALAREN_Damper_Selector.Dampers

    ''' <summary>
    ''' One damper of the catalogue in the damper database: its name, its width and height in mm,
    ''' its loss coefficient zeta and its list price.
    ''' </summary>
    Public Class FireDamperBase

        Public Name As String
        Public Width As Integer
        Public Height As Integer
        Public Zeta As Double
        Public Price As Double

        Public ReadOnly Property Size() As String
            Get
                Return Width & " x " & Height
            End Get
        End Property

        ''' <summary>
        ''' The pressure drop in Pa at an air flow in m³/s: zeta * 0.6 * (air flow / A)², with A the
        ''' width times the height in m².
        ''' </summary>
        Public Function PressureDrop(ByVal airFlow As Double) As Double
            Dim velocity As Double = airFlow / (Width / 1000 * Height / 1000)
            Return Zeta * 0.6 * velocity ^ 2
        End Function

        Public Overrides Function ToString() As String
            Return Name & " " & Size
        End Function

        Public Shared Function GetCatalogue() As List(Of FireDamperBase)
            Dim table As New DataTable
            DRALAREN_Damper_Selector_Database.Fill(Global.BrameNex.My.Settings.Default.DamperDatabaseConnectionString, "SELECT name, width, height, zeta, price FROM dampers ORDER BY name, width, height", table)
            Return (From row As DataRow In table.Rows Select New FireDamperBase With {.Name = CStr(row(0)), .Width = CInt(row(1)), .Height = CInt(row(2)), .Zeta = CDbl(row(3)), .Price = CDbl(row(4))}).ToList()
        End Function
    End Class
End Namespace
