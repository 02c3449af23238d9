' Declares the controls and per-instance state of a Windows Forms window that combines tab pages,
' a toolbar, image lists, plain and rich text boxes, list views, picture boxes, an embedded
' ActiveX web browser, and color, font, open and save dialogs. The constructor runs the base Form
' constructor and then InitializeComponent, and no code should touch the control fields before
' that call, because fields declared without New stay Nothing until they are assigned. Dispose
' releases the component container only when disposing is True, and it always passes the call on
' to the base Form. Class-level fields hold two DataSets, a template file name, an open file name,
' two flags, three list positions, two bonus strings and a reference to one RichTextBox, and each
' new form starts them at their declared defaults.
#Region " Imports "

Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Windows.Forms

#End Region

Partial Public Class frmSalesB
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The order matters: MyBase.New sets up the Form before InitializeComponent builds the child
    ''' controls. Any setup that reads or changes controls must come after that call, where the
    ''' placeholder comment sits.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when code calls Dispose, as Close does for a form shown modelessly,
        ' and False when the finalizer runs; managed components are released only in the first
        ' case, because during finalization they may already have been collected.
        If disposing Then
            ' components stays Nothing when the designer added no components that need the
            ' container, so this check prevents a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This runs in both cases so the base Form can free its window handle and child controls;
        ' leaving it out would leak them.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Each control field is Friend, so other code in the same assembly can reach it, and
    ''' WithEvents, so Handles clauses in this class can bind to its events. Assigning a new object
    ''' to one of these fields moves those handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolBarButton objects raise no click events of their own; clicks arrive through the
    ''' ToolBar's ButtonClick event, which passes the button, so a handler must tell buttons apart
    ''' by reference or by position.
    ''' </summary>
    Friend WithEvents tbbPrevious As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtECover As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtFooterGraphics As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents tbbSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtBackGraphics As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtPageTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents tbbNext As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbbOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents tbbPreview As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbbNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtMetaDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtMetaKeywords As System.Windows.Forms.TextBox
    Friend WithEvents tbbExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents btnTemp1 As System.Windows.Forms.Button
    Friend WithEvents btnTemp2 As System.Windows.Forms.Button
    Friend WithEvents btnTemp3 As System.Windows.Forms.Button
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' AxWebBrowser is the interop wrapper for the ActiveX web browser control, so it needs the COM
    ''' control registered on the machine and must be hosted on a single-threaded apartment thread.
    ''' </summary>
    Friend WithEvents wbMainGraphic As AxSHDocVw.AxWebBrowser
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    ''' <summary>
    ''' An ImageList serves images by index, so a control that uses it shows whatever image sits at
    ''' that position, and reordering the images changes what those controls display.
    ''' </summary>
    Friend WithEvents img32x32 As System.Windows.Forms.ImageList
    Friend WithEvents img16x16 As System.Windows.Forms.ImageList
    Friend WithEvents txtGuaranteeColor As System.Windows.Forms.TextBox
    Friend WithEvents btnGetGuaranteeColor As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents btnGetTestimonialColor As System.Windows.Forms.Button
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents txtTestimonialColor As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' The RichTextBox fields keep formatting in their Rtf property, while Text returns only the
    ''' plain characters; the TextBox fields hold only plain text.
    ''' </summary>
    Friend WithEvents txtFreeGift As System.Windows.Forms.RichTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtOptInForm As System.Windows.Forms.TextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents txtColor As System.Windows.Forms.RichTextBox
    Friend WithEvents btnGetBackColor As System.Windows.Forms.Button
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents btnGetBorderColor As System.Windows.Forms.Button
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtBorderColor As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveHTML As System.Windows.Forms.Button
    Friend WithEvents btnGetHeaderGraphic As System.Windows.Forms.Button
    Friend WithEvents btnGetECover As System.Windows.Forms.Button
    Friend WithEvents btnGetFooterGraphic As System.Windows.Forms.Button
    Friend WithEvents btnGetBackGraphic As System.Windows.Forms.Button
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbForeColor As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbFont As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtBoldStatement2 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtOpeningParagraph As System.Windows.Forms.RichTextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtIntoHeadline As System.Windows.Forms.RichTextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtIntroParagraph As System.Windows.Forms.RichTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents txtBoldStatement1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents txtBonusID As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnNewBonus As System.Windows.Forms.Button
    Friend WithEvents btnDeleteBonus As System.Windows.Forms.Button
    Friend WithEvents btnEditBonus As System.Windows.Forms.Button
    Friend WithEvents btnSaveBonus As System.Windows.Forms.Button
    Friend WithEvents txtTestimonialID As System.Windows.Forms.TextBox
    Friend WithEvents btnDeleteTest As System.Windows.Forms.Button
    Friend WithEvents txtTestimonialName As System.Windows.Forms.TextBox
    Friend WithEvents btnEditTest As System.Windows.Forms.Button
    Friend WithEvents btnSaveTest As System.Windows.Forms.Button
    Friend WithEvents txtFeatureID As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtSubHeading As System.Windows.Forms.RichTextBox
    Friend WithEvents btnEditFeature As System.Windows.Forms.Button
    Friend WithEvents btnSaveFeature As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteFeature As System.Windows.Forms.Button
    Friend WithEvents btnAddTestimonial As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' These dialog components live as long as the form, so settings such as the last chosen color,
    ''' font or file name carry over from one ShowDialog call to the next.
    ''' </summary>
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtMainheading As System.Windows.Forms.RichTextBox
    Friend WithEvents btnAddFeature As System.Windows.Forms.Button
    Friend WithEvents txtTime As System.Windows.Forms.TextBox
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents pnlGraphics As System.Windows.Forms.Panel
    Friend WithEvents txtClosingStatement As System.Windows.Forms.RichTextBox
    Friend WithEvents txtPS As System.Windows.Forms.RichTextBox
    Friend WithEvents txtClosingheadline As System.Windows.Forms.RichTextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtPPS As System.Windows.Forms.RichTextBox
    Friend WithEvents txtGuaranteeHeadline As System.Windows.Forms.RichTextBox
    Friend WithEvents txtTestimonialURL As System.Windows.Forms.TextBox
    Friend WithEvents txtGuaranteeBody As System.Windows.Forms.RichTextBox
    Friend WithEvents txtProductname As System.Windows.Forms.TextBox
    Friend WithEvents txtProductPrice As System.Windows.Forms.TextBox
    Friend WithEvents txtReasonForPrice As System.Windows.Forms.RichTextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtYouNeedNow As System.Windows.Forms.RichTextBox
    Friend WithEvents txtPayPalButtonCode As System.Windows.Forms.TextBox
    Friend WithEvents txtBonus As System.Windows.Forms.TextBox
    Friend WithEvents txtBonusDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' ListView positions such as SelectedIndices are zero-based, and an empty list has no valid
    ''' position, so any index used with these lists must be checked against Items.Count first.
    ''' </summary>
    Friend WithEvents lstBonuses As System.Windows.Forms.ListView
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lstTestimonials As System.Windows.Forms.ListView
    Friend WithEvents txtBonusValue As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtMainProblem As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents txtWhatYouGet As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents txtReasonCreated As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents txtBenefitSummary As System.Windows.Forms.RichTextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtTestimonial As System.Windows.Forms.TextBox
    Friend WithEvents txtFeature As System.Windows.Forms.TextBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents txtFeatureDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents lstFeatures As System.Windows.Forms.ListView
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtHeaderGraphics As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region

#Region "Constants"
    ''' <summary>
    ''' These Public constants are fixed compile-time values, so they do not follow the toolbar if
    ''' buttons are added, removed or reordered, and they must be updated by hand when that happens.
    ''' </summary>
    Public Const VB_PREV_BUTTON_INDEX As Integer = 4
    Public Const VB_NEXT_BUTTON_INDEX As Integer = 5
#End Region

#Region "Member Variables"
    ''' <summary>
    ''' In a class, Dim declares a Private field. Both DataSets start as Nothing, so any member
    ''' access before one is assigned throws a NullReferenceException.
    ''' </summary>
    Dim myDs As DataSet
    Dim dsTemplates As DataSet
    ''' <summary>
    ''' This is a relative file name, so file APIs resolve it against the process's current
    ''' directory, not the executable's folder. The two can differ after a file dialog changes the
    ''' current directory.
    ''' </summary>
    Dim gsTempFile As String = "Template1.html"
    ''' <summary>
    ''' It starts as an empty string rather than Nothing, so String.IsNullOrEmpty and comparisons
    ''' with "" both treat it as unset before any assignment.
    ''' </summary>
    Dim gsOpenFileName As String = ""
    ''' <summary>
    ''' Both flags start as False, which is also the Boolean default.
    ''' </summary>
    Dim fCompProc As Boolean = False
    Dim fDirty As Boolean = False
    ''' <summary>
    ''' All three positions start at 0, which is also the first valid position in a zero-based list,
    ''' so a value of 0 alone cannot tell "first item" apart from "nothing chosen yet".
    ''' </summary>
    Dim iCurFeatureIndex As Integer = 0
    Dim iCurBonusIndex As Integer = 0
    Dim iCurTestimonialIndex As Integer = 0
    ''' <summary>
    ''' These two fields have no initializer and start as Nothing; Visual Basic's &amp; operator
    ''' treats Nothing as empty text, so concatenation with them succeeds before they are set.
    ''' </summary>
    Dim sBonus1 As String 'first bonus on front page in short form
    Dim sBonus2 As String 'second bonus on front page in short from

    ''' <summary>
    ''' This field holds a reference to one of the form's RichTextBox controls, not a copy of it, so
    ''' changes made through it appear on that control. It is Nothing until assigned, so every call
    ''' through it needs a check first.
    ''' </summary>
    Dim txtCurTextBox As RichTextBox


#End Region

End Class
