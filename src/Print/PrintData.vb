Namespace Global.DRALAREN_Damper_Selector_print

    ''' <summary>
    ''' The print form's captions (str) and the values typed beside them (txt).
    ''' </summary>
    Public Class PrintData
        Public strProjName, txtProjName, strProjQuote, txtProjQuote, strProjDate, txtProjDate, strProjSalesRep, txtProjSalesRep As String
        Public strCustName, txtCustName, strCustPhone, txtCustPhone, strCustEmail, txtCustEmail As String
        Public strCompName, txtCompName, strCompEmail, txtCompEmail, strCompAddress, txtCompAddress As String
        Public strCompCity, txtCompCity, strCompPhone, txtCompPhone, strCompFax, txtCompFax As String
    End Class
End Namespace
