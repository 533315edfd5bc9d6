Imports DRALAREN_Damper_Selector.Languages

''' <summary>
''' Applies the language table to a control: the control and every control inside it, group boxes
''' included, whose Tag holds a string number get Language.GetString of that number as their text.
''' </summary>
Public Class DRALARENComponentResourceManager
    Inherits System.ComponentModel.ComponentResourceManager

    Public Sub New(ByVal t As Type, ByVal culture As Globalization.CultureInfo)
        MyBase.New(t)
    End Sub

    Public Overrides Sub ApplyResources(ByVal value As Object, ByVal objectName As String, ByVal culture As Globalization.CultureInfo)
        Dim control As Control = CType(value, Control)
        If IsNumeric(control.Tag) Then
            control.Text = Language.GetString(CInt(control.Tag))
        End If
        For Each child As Control In control.Controls
            ApplyResources(child, child.Name, culture)
        Next
    End Sub
End Class
