<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Worksheet
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Designer-created control fields. Friend makes each one reachable from any code in the
    ''' assembly. WithEvents lets methods attach to its events through Handles clauses. Assigning a
    ''' new instance to one of these fields moves those handlers from the old control to the new
    ''' one.
    ''' </summary>
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lbBusinessName As System.Windows.Forms.Label
    Friend WithEvents lbTelephone As System.Windows.Forms.Label
    Friend WithEvents txt_CLIENT_BUSINESS_NAME As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txt_CLIENT_TELEPHONE As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' TabWorkSheet and UiTab1 are two separate UITab controls, so selecting a page in one leaves
    ''' the selected page of the other unchanged.
    ''' </summary>
    Friend WithEvents TabWorkSheet As Janus.Windows.UI.Tab.UITab
    Friend WithEvents cmdClose As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdClear As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdSave As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdViewTax As Janus.Windows.EditControls.UIButton
    Friend WithEvents UITPSalesTax As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage3 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage4 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage5 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPage7 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lbPeriod As System.Windows.Forms.Label
    Friend WithEvents txt_TAXRETURN_PERIOD_ID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lbNextClient As System.Windows.Forms.Label
    Friend WithEvents cmbNextClient As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbDate As System.Windows.Forms.Label
    ''' <summary>
    ''' NGAY is a CalendarCombo, so its value is a date chosen from a calendar, while DEAR is an
    ''' EditBox holding text. The strNGAY and strDEAR fields declared further down are separate
    ''' strings that these controls do not update.
    ''' </summary>
    Friend WithEvents NGAY As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents DEAR As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents ExplorerBar1 As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents excSchT1 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents txtConditionName As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents fontPage As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiGroupBox3 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents chkStrikeout As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkUnderline As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkItalic As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkBold As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents colorsPage As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblBackColor As System.Windows.Forms.Label
    Friend WithEvents btnBackColor As Janus.Windows.EditControls.UIColorButton
    Friend WithEvents lblForeColor As System.Windows.Forms.Label
    Friend WithEvents btnForeColor As Janus.Windows.EditControls.UIColorButton
    ''' <summary>
    ''' GEXSchT1, GEXSchT2, GEXSchB and GEXDistrictTax are four separate GridEX grids, each with its
    ''' own rows and events. A handler runs for one of them only if its Handles clause names that
    ''' grid.
    ''' </summary>
    Friend WithEvents GEXSchT1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents ExplorerBar2 As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents ExplorerBarContainerControl1 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents GEXSchT2 As Janus.Windows.GridEX.GridEX
    Friend WithEvents GEXSchB As Janus.Windows.GridEX.GridEX
    Friend WithEvents UiGroupBox4 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCounty As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdCounty As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GEXDistrictTax As Janus.Windows.GridEX.GridEX
    Friend WithEvents ExplorerBar3 As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents excDistrictCode As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents lblDistrictCode As System.Windows.Forms.Label
    Friend WithEvents ExplorerBarContainerControl2 As Janus.Windows.ExplorerBar.ExplorerBarContainerControl
    Friend WithEvents lblA5 As System.Windows.Forms.Label
    Friend WithEvents lblA6A7 As System.Windows.Forms.Label
    ''' <summary>
    ''' UIRadioButton controls clear each other only when they share a parent container. Moving one
    ''' of these two into another panel would let both be checked at once.
    ''' </summary>
    Friend WithEvents UGB_PAYMENT_OPTION_1ST_2 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents UGB_PAYMENT_OPTION_1ST_1 As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents Label99 As System.Windows.Forms.Label
    ''' <summary>
    ''' The signer dates are MaskedEditBox controls, unlike the plain EditBox fields. Their text is
    ''' therefore shaped by an input mask rather than typed freely.
    ''' </summary>
    Friend WithEvents msk_TAXRETURN_SIGNER_DATE_1150_1ST As Janus.Windows.GridEX.EditControls.MaskedEditBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents UGB401 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents msk_TAXRETURN_SIGNER_DATE_401 As Janus.Windows.GridEX.EditControls.MaskedEditBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents lbAddpenalty As System.Windows.Forms.Label
    Friend WithEvents txt_TAXRETURN_SUB_ZIPCODE_2ND As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txt_TAXRETURN_SUB_ZIPCODE_1ST As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lb4digitszipcode1150 As System.Windows.Forms.Label
    ''' <summary>
    ''' The UICommand, UIContextMenu and UIRebar fields below are Janus command-bar components. They
    ''' are separate objects from the UIButton controls that sit beside them on the form.
    ''' </summary>
    Friend WithEvents UiCommandManager As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents UiContextMenu1stPrepayment As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents UiContextMenu2ndPrepayment As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents mnu1stPrepaymentPaperForm As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnu1stPrepaymentEfile As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnu2ndPrepaymentPaperForm As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnu2ndPrepaymentEfile As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnu1stPrepaymentPaperForm1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnu1stPrepaymentEfile1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnu2ndPrepaymentPaperForm1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnu2ndPrepaymentEfile1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdEfile As Janus.Windows.EditControls.UIButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lbSingleOrMulti As System.Windows.Forms.Label
    Friend WithEvents cmdCalculator As Janus.Windows.EditControls.UIButton
    Friend WithEvents Form401 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiContextMenuEfile As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuForm4011 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand9 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand7 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand10 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand8 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuForm401PaperForm As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand11 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand12 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand13 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand14 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand15 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand19 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand20 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuForm401PaperForm1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand16 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand17 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand18 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiContextMenuPaperForm As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents UiButton1 As Janus.Windows.EditControls.UIButton
    Friend WithEvents UiButton2 As Janus.Windows.EditControls.UIButton
    Friend WithEvents UiButton3 As Janus.Windows.EditControls.UIButton
    ''' <summary>
    ''' Label, Panel and PictureBox here are written without a namespace and resolve through the
    ''' imports in effect. The labels above spell out System.Windows.Forms.Label in full.
    ''' </summary>
    Friend WithEvents lblTotalSCHA1 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents cmbLocation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents chkLastPeriodSaleTax As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEnterOnSalesTaxCalc As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents fraHelpEnterData As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblEnterData As Label
    Friend WithEvents cmdHelpEnterDataClose As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label25 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents cmdHelpEnterData As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label24 As Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents UISECTIOND401A As Janus.Windows.UI.Tab.UITabPage
    ''' <summary>
    ''' txt_LINE_73 and txt_LINE_72 are NumericEditBox controls holding numeric values.
    ''' txt_Factor_72 is a plain EditBox, so its content is text and must be converted before any
    ''' arithmetic with them.
    ''' </summary>
    Friend WithEvents txt_LINE_73 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents txt_Factor_72 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txt_LINE_72 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents txtTaxAreaSearch As Janus.Windows.GridEX.EditControls.EditBox

#Region "Declarations"
    ''' <summary>
    ''' In Visual Basic one As clause types every name before it, so Period and CodeForm are both
    ''' String. As Public fields they can be set by other code before the form is shown, and both
    ''' start as Nothing.
    ''' </summary>
    Public Period, CodeForm As String
    ''' <summary>
    ''' oDBTools starts as Nothing, so it must be assigned before any member uses it.
    ''' </summary>
    Private oDBTools As CDBTools
    ''' <summary>
    ''' bMoreDistrict and bLoaded are Booleans and start as False until code sets them.
    ''' </summary>
    Private bMoreDistrict As Boolean
    Private bLoaded As Boolean
    ''' <summary>
    ''' strTAX_RETURN_ID and strLOCATION_ID are both Public Strings that other code can set, and
    ''' both are Nothing until assigned.
    ''' </summary>
    Public strTAX_RETURN_ID, strLOCATION_ID As String
    Private strPeriod1, strPeriod2 As String
    ''' <summary>
    ''' iNumRowChecked is an Integer starting at 0.
    ''' </summary>
    Private iNumRowChecked As Integer
    Public oClient As CClient
    ''' <summary>
    ''' oTableTAXRETURN and oTableSALETAX are two independent CTable references, and each is Nothing
    ''' until assigned.
    ''' </summary>
    Private oTableTAXRETURN, oTableSALETAX As CTable
    ''' <summary>
    ''' The shared As clause makes all three names CControlFunctions, held in separate fields that
    ''' start as Nothing.
    ''' </summary>
    Private oControlFunctions, oControlFunctions1, oControlFunctions2 As CControlFunctions
    Public oMainWorkSheet As MainWorkSheet
    ''' <summary>
    ''' The empty parentheses declare an array variable with no array behind it. aQuaterPreriod
    ''' stays Nothing until an array is assigned or ReDim runs, so reading Length or an element
    ''' before then raises NullReferenceException.
    ''' </summary>
    Private aQuaterPreriod() As String
    Public Type531Form, FormViewPDFPeriod As String
    Public sMainForm As String
    ''' <summary>
    ''' bGridFuelSellerChanged is Public, while bGridDataChanged is Private. Outside code can
    ''' therefore read or reset only the first.
    ''' </summary>
    Public bGridFuelSellerChanged As Boolean
    Private bGridDataChanged As Boolean
    ''' <summary>
    ''' strDEAR and strNGAY are plain strings, apart from the DEAR and NGAY controls. They change
    ''' only when code copies a value into them.
    ''' </summary>
    Private strDEAR, strNGAY As String
    Private isNewData As Boolean
    ''' <summary>
    ''' Dim at class level declares a Private field, the same access as the Private fields around
    ''' it. bAddNewFS starts as False.
    ''' </summary>
    Dim bAddNewFS As Boolean
    Public oCalculator As Calculator
    Public isApril01Period As Boolean
    Public hasSupplementForm As Boolean
    Public calcZipcode As String
    ''' <summary>
    ''' dieselRate is a Double and holds 0 until code assigns it.
    ''' </summary>
    Private dieselRate As Double
    Private isSectionD_Edit As Boolean
    ''' <summary>
    ''' Shared gives isCalcLoad one value for the whole class instead of one per Worksheet form. A
    ''' change made through any open Worksheet is seen by all of them. It starts as False and can be
    ''' reached as Worksheet.isCalcLoad without an instance.
    ''' </summary>
    Public Shared isCalcLoad As Boolean

    Public sLocalCode As String
    ''' <summary>
    ''' OtherIndex starts at 0, so an unset value looks the same as an explicit 0.
    ''' </summary>
    Public OtherIndex As Integer


    ''' <summary>
    ''' oPDF starts as Nothing and must be assigned before use.
    ''' </summary>
    Private oPDF As iSED.QuickPDF2
    ''' <summary>
    ''' An OleDbConnection keeps its database connection from Open until Close or Dispose is called
    ''' on it. oCn starts as Nothing.
    ''' </summary>
    Private oCn As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' oMainForm is a CMainForm object, while sMainForm above is a String. They are separate
    ''' fields, and setting one leaves the other unchanged.
    ''' </summary>
    Private oMainForm As CMainForm
    ''' <summary>
    ''' Dim here declares Private fields. sPath and sFileName are both String and Nothing until
    ''' assigned.
    ''' </summary>
    Dim sPath, sFileName As String
    Public oHeaderFooter As CPdfHeaderFooter
    ''' <summary>
    ''' FormID is a Public String that starts as Nothing. It is a separate field from CodeForm
    ''' above.
    ''' </summary>
    Public FormID As String

#End Region

End Class
