''' <summary>
''' Help > Contents: a short guide to the menus and modules.
''' </summary>
Public Class FPDManual
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The only control on the form; it shows the whole guide as plain text.
    ''' </summary>
    Friend WithEvents ManualText As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Builds the form in code: the text box is configured and filled before it is added to the
    ''' form's controls.
    ''' </summary>
    Public Sub New()
        Me.ManualText = New System.Windows.Forms.TextBox
        ' Fill keeps the text box sized to the window as the window is resized.
        Me.ManualText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ManualText.Multiline = True
        Me.ManualText.ReadOnly = True
        ' WordWrap is left at its default of True, so long lines wrap and only a vertical bar is
        ' needed.
        Me.ManualText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        ' A multiline TextBox breaks lines at CRLF, so each empty string becomes a blank line
        ' between sections, and the version string heads the text.
        Me.ManualText.Text = String.Join(vbCrLf, New String() {
            gSoftwareVersion, "",
            "FILE",
            "  New Project: enter the project name, number, designer, date, lanes, design period and New or Overlay design; Save writes the project workbook (*.xml).",
            "  Open Existing: opens a saved workbook. Any modification made to the project is saved automatically.",
            "  Copy To: saves the open project under a new name and goes on with the copy.",
            "  Close All: closes every window, asking to save a changed workbook. Print: prints the active workbook sheet. Exit: ends the program.",
            "",
            "CLIPBOARD",
            "  Copy to Clipboard (Ctrl + C): copies the selected cells of the active workbook.",
            "",
            "MODULES",
            "  Basic Project Data: the project header that every sheet carries.",
            "  ESAL Calculation: design and historic ESALs from AADT, growth, truck shares and load factors, or entered by hand.",
            "  Mechanistic Design: tire load, layers and seasons (each with a lookup table); Analyze computes strains, stresses, cycles to failure and damage per layer and season, for a new or an overlay design.",
            "  Mechanistic Responses: opens the responses of the last analysis (<project>_New, _Existing or _Overlay.csv in My FPD Projects).",
            "  Excess Fines Design: layer thicknesses and P200 give the required pavement and base thicknesses.",
            "  Life Cycle Cost Analysis: scenarios of activities give agency, user and total present-worth costs, written to the LCCA sheet.",
            "",
            "VIEW",
            "  Tile Vertical, Tile Horizontal and Cascade arrange the open windows.",
            "",
            "The toolbar buttons are New Project, Open Existing, Save, Print and Copy to Clipboard."})
        ' Without this the text box is created but never shown.
        Me.Controls.Add(Me.ManualText)
        ' The client area excludes the title bar and borders, so the text box gets the full 700 by
        ' 480 pixels.
        Me.ClientSize = New System.Drawing.Size(700, 480)
        Me.Name = "FPDManual"
        Me.Text = "Manual"
    End Sub

End Class
