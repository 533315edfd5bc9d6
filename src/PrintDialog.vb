' Collects header details for a printout (project, customer and own company) and, on Print, passes
' them with either the project grid or the current damper selection to PrintMenuHandler. The Load
' handler copies the project fields, grid, damper, air flow, unit and discount from
' MainUserControl.Default into private fields. The print click handler reads those fields, so Load
' must have run before Print. The operation given to the constructor decides which printout runs
' and whether the air flow is parsed, and the dialog closes after printing or cancelling.
Imports DRALAREN_Damper_Selector.Dampers
Imports DRALAREN_Damper_Selector_print

Public Class PrintDialog
    Inherits LanguageHandlingForm

    ''' <summary>
    ''' Set once through PrintOp in the constructor; both the Load and print click handlers branch
    ''' on it.
    ''' </summary>
    Private _printOp As PrintOperation
    Private dataGridView As DataGridView
    Private airFlow As Double
    Private calculatedAirFlow As Double
    Private damper As FireDamperBase
    Private airFlowUnit As String

    Private maxPressureDrop As Integer
    Private minPressureDrop As Integer
    Private discountFactor As Double

    Public Enum PrintOperation
        PrintProject = 0
        PrintDamper = 1
    End Enum

    Public Property PrintOp() As PrintOperation
        Get
            Return _printOp
        End Get

        Set(ByVal value As PrintOperation)
            _printOp = value
        End Set
    End Property

    Public Sub New(ByVal printOp As PrintOperation)
        InitializeComponent()

        Me.PrintOp = printOp

        'Update language for this form.
        Dim res As System.ComponentModel.ComponentResourceManager = New DRALARENComponentResourceManager(Me.GetType(), Threading.Thread.CurrentThread.CurrentUICulture)
        UpdateLanguage(res)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs)
        ' GetData is built at click time, so any edits the user made in the dialog's text boxes
        ' are printed.
        Dim handler As New PrintMenuHandler

        If _printOp = PrintOperation.PrintProject Then
            handler.PrintProject(GetData(), dataGridView)
        ElseIf _printOp = PrintOperation.PrintDamper Then
            handler.PrintDamper(GetData(), damper, airFlow, calculatedAirFlow, airFlowUnit, maxPressureDrop, minPressureDrop, discountFactor)
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Scales the value by the unit selected in cmbAirFlow. Index 1 divides by 3600, so 7200 gives
    ''' 2, and index 2 multiplies by 0.001, so 500 gives 0.5. Any other index, including -1 for no
    ''' selection, leaves the value unchanged.
    ''' </summary>
    Friend Shared Function CalculateAirflow(ByVal airFlow As Double) As Double
        Dim factor As Double = 1

        If MainUserControl.Default.cmbAirFlow.SelectedIndex = 1 Then
            factor = 1 / 3600
        ElseIf MainUserControl.Default.cmbAirFlow.SelectedIndex = 2 Then
            factor = 0.001
        Else
            factor = 1
        End If

        Return airFlow * factor
    End Function

    Private Sub PrintDialog_Load(sender As Object, e As EventArgs)
        txtProjName.Text = MainUserControl.Default.txtProjectName.Text
        txtQuoteNo.Text = MainUserControl.Default.txtQuoteNumber.Text
        txtDate.Text = MainUserControl.Default.txtDate.Text
        txtSalesRep.Text = MainUserControl.Default.txtResponsibleSales.Text

        dataGridView = MainUserControl.Default.grdProject

        ' Only the damper printout uses the air flow, so the project prints with an empty or
        ' non-numeric air flow box. Double.Parse uses the current culture.
        If _printOp = PrintOperation.PrintDamper Then
            airFlow = Double.Parse(MainUserControl.Default.tbAirFlow.Text)
        End If
        ' For a project print, airFlow keeps its default of 0, so this also yields 0.
        calculatedAirFlow = CalculateAirflow(airFlow)
        damper = MainUserControl.Default.myDamper
        airFlowUnit = MainUserControl.Default.cmbAirFlow.Text

        ' Fixed bounds that are passed only to the damper printout.
        maxPressureDrop = 250
        minPressureDrop = 1

        ' Turns a percentage into a price multiplier. Integer division with / yields a Double, so
        ' 15 gives 1 - 0.15 = 0.85. Integer.Parse throws on empty or non-integer text for either
        ' print operation.
        discountFactor = 1 - (Integer.Parse(MainUserControl.Default.tbDiscount.Text) / 100)
    End Sub

    ''' <summary>
    ''' Pairs each label's caption, held in the str fields, with its text box value, held in the txt
    ''' fields. The printout therefore carries the captions as currently shown on the form.
    ''' </summary>
    Private Function GetData() As PrintData
        'Declare a new dataobject to store form data.
        Dim dataObject As PrintData = New PrintData

        'Set item specific project information.
        dataObject.strProjName = lblProjName.Text
        dataObject.txtProjName = txtProjName.Text

        dataObject.strProjQuote = lblQuoteNo.Text
        dataObject.txtProjQuote = txtQuoteNo.Text

        dataObject.strProjDate = lblDate.Text
        dataObject.txtProjDate = txtDate.Text

        dataObject.strProjSalesRep = lblSalesRep.Text
        dataObject.txtProjSalesRep = txtSalesRep.Text

        'Set item specific customer information.
        dataObject.strCustName = lblCustName.Text
        dataObject.txtCustName = txtCustName.Text

        dataObject.strCustPhone = lblCustPhone.Text
        dataObject.txtCustPhone = txtCustPhone.Text

        dataObject.strCustEmail = lblCustEmail.Text
        dataObject.txtCustEmail = txtCustEmail.Text

        'Set item specific information about my company.
        dataObject.strCompName = lblMyComp.Text
        dataObject.txtCompName = txtMyComp.Text

        dataObject.strCompEmail = lblEmail.Text
        dataObject.txtCompEmail = txtEmail.Text

        dataObject.strCompAddress = lblAddress.Text
        dataObject.txtCompAddress = txtAddress.Text

        dataObject.strCompCity = lblCity.Text
        dataObject.txtCompCity = txtCity.Text

        dataObject.strCompPhone = lblPhone.Text
        dataObject.txtCompPhone = txtPhone.Text

        dataObject.strCompFax = lblFax.Text
        dataObject.txtCompFax = txtFax.Text

        Return dataObject
    End Function
End Class
