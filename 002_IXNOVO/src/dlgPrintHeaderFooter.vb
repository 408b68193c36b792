' Lets the user edit a print header and footer in two rich-text editors, then hands the edited
' content back to the form that opened the dialog. The constructor takes a key that names the
' calling screen. It uses that key to set the window title and to load the initial header and
' footer, and it also picks the spell checker culture. When the dialog closes, the same key
' decides which form type Me.Owner is cast to and what content is copied into its strRtfHeader and
' strRtfFooter fields. So the dialog must be shown with an owner whose type matches the key, and
' both methods must use the same key strings.
Partial Public Class dlgPrintHeaderFooter
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer
    Friend WithEvents rtfHeader As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents rtfFooter As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents SpellCheckerPOL As DevExpress.XtraSpellChecker.SpellChecker
    Friend WithEvents MergeTableCellsItem1 As DevExpress.XtraRichEdit.UI.MergeTableCellsItem
    Friend WithEvents ShowSplitTableCellsForm1 As DevExpress.XtraRichEdit.UI.ShowSplitTableCellsForm
    Friend WithEvents SplitTableItem1 As DevExpress.XtraRichEdit.UI.SplitTableItem
    Friend WithEvents TableCellSizeBar1 As DevExpress.XtraRichEdit.UI.TableCellSizeBar
    Friend WithEvents ToggleTableAutoFitItem1 As DevExpress.XtraRichEdit.UI.ToggleTableAutoFitItem
    Friend WithEvents ToggleTableAutoFitContentsItem1 As DevExpress.XtraRichEdit.UI.ToggleTableAutoFitContentsItem
    Friend WithEvents ToggleTableAutoFitWindowItem1 As DevExpress.XtraRichEdit.UI.ToggleTableAutoFitWindowItem
    Friend WithEvents ToggleTableFixedColumnWidthItem1 As DevExpress.XtraRichEdit.UI.ToggleTableFixedColumnWidthItem
    Friend WithEvents TableAlignmentBar1 As DevExpress.XtraRichEdit.UI.TableAlignmentBar
    Friend WithEvents ToggleTableCellsTopLeftAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsTopLeftAlignmentItem
    Friend WithEvents ToggleTableCellsMiddleLeftAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsMiddleLeftAlignmentItem
    Friend WithEvents ToggleTableCellsBottomLeftAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsBottomLeftAlignmentItem
    Friend WithEvents ToggleTableCellsTopCenterAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsTopCenterAlignmentItem
    Friend WithEvents ToggleTableCellsMiddleCenterAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsMiddleCenterAlignmentItem
    Friend WithEvents ToggleTableCellsBottomCenterAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsBottomCenterAlignmentItem
    Friend WithEvents ToggleTableCellsTopRightAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsTopRightAlignmentItem
    Friend WithEvents ToggleTableCellsMiddleRightAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsMiddleRightAlignmentItem
    Friend WithEvents ToggleTableCellsBottomRightAlignmentItem1 As DevExpress.XtraRichEdit.UI.ToggleTableCellsBottomRightAlignmentItem
    Friend WithEvents ShowTableOptionsFormItem1 As DevExpress.XtraRichEdit.UI.ShowTableOptionsFormItem
    Friend WithEvents TablesBar1 As DevExpress.XtraRichEdit.UI.TablesBar
    Friend WithEvents IllustrationsBar1 As DevExpress.XtraRichEdit.UI.IllustrationsBar
    Friend WithEvents SymbolsBar1 As DevExpress.XtraRichEdit.UI.SymbolsBar
    Friend WithEvents tabpanBase As DevExpress.Utils.Layout.TablePanel
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant

    ''' <summary>
    ''' Key that names the calling screen. It is set once in the constructor and read again on
    ''' close, so it controls both the title and where the results go.
    ''' </summary>
    Public flagOpenFrom As String = ""
    ''' <summary>
    ''' Initial header and footer as passed in. Only the constructor reads them, when it fills the
    ''' editors.
    ''' </summary>
    Dim strRtfHeader As String = ""
    Dim strRtfFooter As String = ""

    ''' <summary>
    ''' InitializeComponent must run first because it creates the editors and spell checker used
    ''' below.
    ''' </summary>
    Public Sub New(ByVal OpenFrom As String, ByVal relRtfHeader As String, ByVal relRtfFooter As String, ByVal Language As String)
        InitializeComponent()

        flagOpenFrom = OpenFrom

        ' A key not listed here leaves the title set by the designer. The close handler still
        ' needs a matching key to return anything.
        Select Case flagOpenFrom
            Case "LogReports"
                Me.Text = "Print Log reports"
            Case "LogTransactions"
                Me.Text = "Print Log transactions"
            Case "LogComponents"
                Me.Text = "Print Log components"
            Case "LogWorkOrders"
                Me.Text = "Print Log work orders"
            Case "LogRequisitionOrders"
                Me.Text = "Print Log requisition orders"
            Case "PrintoutParts"
                Me.Text = "Print list of parts"
            Case "PrintoutPartsForComponent"
                Me.Text = "Print list of parts for selected component"
            Case "PrintoutComponents"
                Me.Text = "Print list of components"
            Case "LogTransactionsReport"
                Me.Text = "Parts transaction/stock printout"
        End Select


        strRtfHeader = relRtfHeader
        strRtfFooter = relRtfFooter

        ' This one caller passes and receives plain text, so its content goes through Text. Every
        ' other key treats the incoming strings as RTF markup.
        If flagOpenFrom = "PrintoutPartsForComponent" Then
            Me.rtfHeader.Text = strRtfHeader
            Me.rtfFooter.Text = strRtfFooter
        Else
            Me.rtfHeader.RtfText = strRtfHeader
            Me.rtfFooter.RtfText = strRtfFooter
        End If
        ' Only "Polish" and "English" set a culture. Any other value keeps the culture the spell
        ' checker already has.
        Select Case Language
            Case "Polish"
                Dim culturePL As New System.Globalization.CultureInfo("pl-PL")
                Me.SpellCheckerPOL.Culture = culturePL
            Case "English"
                Dim cultureEN As New System.Globalization.CultureInfo("en-US")
                Me.SpellCheckerPOL.Culture = cultureEN
        End Select
    End Sub

    ''' <summary>
    ''' Runs on every close, however the dialog was dismissed. The owner's header and footer are
    ''' therefore overwritten with the editors' current content even when the user closes without
    ''' confirming.
    ''' </summary>
    Private Sub dlgPrintHeaderFooter_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Select Case flagOpenFrom
            Case "LogReports"
                ' Me.Owner is converted to the concrete form type without a check. The dialog must
                ' be shown with an owner of exactly this type, or setting the fields fails at run
                ' time.
                Dim ownerForm As frmLogReports = Me.Owner
                ownerForm.strRtfHeader = Me.rtfHeader.RtfText
                ownerForm.strRtfFooter = Me.rtfFooter.RtfText
            Case "LogComponents"
                Dim ownerForm As frmLogComponents = Me.Owner
                ownerForm.strRtfHeader = Me.rtfHeader.RtfText
                ownerForm.strRtfFooter = Me.rtfFooter.RtfText
            Case "LogTransactions"
                Dim ownerForm As frmLogTransactions = Me.Owner
                ownerForm.strRtfHeader = Me.rtfHeader.RtfText
                ownerForm.strRtfFooter = Me.rtfFooter.RtfText
            Case "LogWorkOrders"
                Dim ownerForm As frmLogWorkOrders = Me.Owner
                ownerForm.strRtfHeader = Me.rtfHeader.RtfText
                ownerForm.strRtfFooter = Me.rtfFooter.RtfText
            Case "LogRequisitionOrders"
                Dim ownerForm As frmLogRequisitionOrders = Me.Owner
                ownerForm.strRtfHeader = Me.rtfHeader.RtfText
                ownerForm.strRtfFooter = Me.rtfFooter.RtfText
            Case "PrintoutParts"
                Dim ownerForm As frmPrintoutParts = Me.Owner
                ownerForm.strRtfHeader = Me.rtfHeader.RtfText
                ownerForm.strRtfFooter = Me.rtfFooter.RtfText
            Case "PrintoutComponents"
                Dim ownerForm As frmPrintoutComponents = Me.Owner
                ownerForm.strRtfHeader = Me.rtfHeader.RtfText
                ownerForm.strRtfFooter = Me.rtfFooter.RtfText
            ' Uses the same frmPrintoutParts owner type as "PrintoutParts" but returns plain Text
            ' instead of RTF. This matches how the constructor loaded this key, so the owner gets
            ' back the same kind of string it passed in.
            Case "PrintoutPartsForComponent"
                Dim ownerForm As frmPrintoutParts = Me.Owner
                ownerForm.strRtfHeader = Me.rtfHeader.Text
                ownerForm.strRtfFooter = Me.rtfFooter.Text
            Case "LogTransactionsReport"
                ' Unlike the other keys, this owner is another dialog, not a main form. It
                ' receives RTF the same way.
                Dim ownerForm As dlgPrintoutTransactions = Me.Owner
                ownerForm.strRtfHeader = Me.rtfHeader.RtfText
                ownerForm.strRtfFooter = Me.rtfFooter.RtfText
            ' An empty key, like any key not listed, copies nothing back to the owner.
            Case ""

        End Select
    End Sub

End Class
