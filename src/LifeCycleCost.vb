' Declares part of a Windows Forms form class as designer-generated fields: text boxes, labels,
' tab pages, group boxes, combo boxes and a panel, each declared WithEvents. A region of public
' integer counts and Boolean flags follows the controls. Control names group them by the prefixes
' A2 through A5, by numbered tab pages and group boxes, and by project fields prefixed LCCA. No
' logic sits in this part, so what the controls and fields mean comes from the code that sets and
' reads them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means any Handles clause on these fields attaches its handler to whichever
    ''' control is currently assigned. Assigning a new control moves the handlers to it, and
    ''' assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents A5M3UnitCostTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label255 As System.Windows.Forms.Label
    Friend WithEvents Label256 As System.Windows.Forms.Label
    Friend WithEvents TabPageR54 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    Friend WithEvents A5M4NumWorkDaysTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label257 As System.Windows.Forms.Label
    Friend WithEvents A5M4TrafficTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label258 As System.Windows.Forms.Label
    Friend WithEvents A5M4AdminTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label259 As System.Windows.Forms.Label
    Friend WithEvents A5M4Desc As System.Windows.Forms.TextBox
    Friend WithEvents A5M4UnitCostTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label260 As System.Windows.Forms.Label
    Friend WithEvents Label261 As System.Windows.Forms.Label
    Friend WithEvents TabPageR55 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox39 As System.Windows.Forms.GroupBox
    Friend WithEvents A5M5NumWorkDaysTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label262 As System.Windows.Forms.Label
    Friend WithEvents A5M5TrafficTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label263 As System.Windows.Forms.Label
    Friend WithEvents A5M5AdminTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label264 As System.Windows.Forms.Label
    Friend WithEvents A5M5Desc As System.Windows.Forms.TextBox
    Friend WithEvents A5M5UnitCostTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label265 As System.Windows.Forms.Label
    Friend WithEvents Label266 As System.Windows.Forms.Label
    Friend WithEvents GroupBox40 As System.Windows.Forms.GroupBox
    Friend WithEvents A2NumMaintMethodCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label267 As System.Windows.Forms.Label
    Friend WithEvents GroupBox41 As System.Windows.Forms.GroupBox
    Friend WithEvents A3NumMaintMethodCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label268 As System.Windows.Forms.Label
    Friend WithEvents GroupBox42 As System.Windows.Forms.GroupBox
    Friend WithEvents A4NumMaintMethodCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label269 As System.Windows.Forms.Label
    Friend WithEvents GroupBox43 As System.Windows.Forms.GroupBox
    Friend WithEvents A5NumMaintMethodCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label270 As System.Windows.Forms.Label
    Friend WithEvents GroupBox44 As System.Windows.Forms.GroupBox
    Friend WithEvents Label271 As System.Windows.Forms.Label
    Friend WithEvents LCCAProjNameTxt As System.Windows.Forms.TextBox
    Friend WithEvents LCCAProjNumTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label272 As System.Windows.Forms.Label
    Friend WithEvents Label274 As System.Windows.Forms.Label
    Friend WithEvents LCCAAnalystTxt As System.Windows.Forms.TextBox
    Friend WithEvents Label273 As System.Windows.Forms.Label
    Friend WithEvents NCDescTxt1 As System.Windows.Forms.TextBox
    Friend WithEvents NCDescLbl1 As System.Windows.Forms.Label
    Friend WithEvents NCDescTxt2 As System.Windows.Forms.TextBox
    Friend WithEvents NCDescLbl2 As System.Windows.Forms.Label
    Friend WithEvents NCDescTxt3 As System.Windows.Forms.TextBox
    Friend WithEvents NCDescLbl3 As System.Windows.Forms.Label
    Friend WithEvents NCDescTxt4 As System.Windows.Forms.TextBox
    Friend WithEvents NCDescLbl4 As System.Windows.Forms.Label
    Friend WithEvents NCDescTxt5 As System.Windows.Forms.TextBox
    Friend WithEvents NCDescLbl5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' This is a plain TextBox rather than a date picker, so an analysis date arrives as free text,
    ''' and the control itself enforces no date format.
    ''' </summary>
    Friend WithEvents LCCAAnalysisDate As System.Windows.Forms.TextBox

#Region "Public Vars"

    ''' <summary>
    ''' Integer fields start at 0 when the form is created. Until something assigns them, a real
    ''' count of zero cannot be told apart from an unset value.
    ''' </summary>
    Public PublicNumberAlternatives As Integer
    ''' <summary>
    ''' There is one method count per prefix, A1 through A5. Each is an independent field, so
    ''' changing one count never adjusts the others.
    ''' </summary>
    Public PublicA1NumberMethods As Integer
    Public PublicA2NumberMethods As Integer
    Public PublicA3NumberMethods As Integer
    Public PublicA4NumberMethods As Integer
    Public PublicA5NumberMethods As Integer
    ''' <summary>
    ''' This flag starts False. Because it is public, any code holding a reference to the form can
    ''' set or clear it.
    ''' </summary>
    Public PublicDeleteAlternatives As Boolean

    ''' <summary>
    ''' The two change flags are independent and both start False. Setting or clearing one never
    ''' touches the other, so code that tracks edits must update each flag it relies on.
    ''' </summary>
    Public LCCADataChanged As Boolean
    Public LCCADataChangedForMain As Boolean

#End Region

End Class
