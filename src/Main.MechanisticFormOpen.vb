' Opens a mechanistic design child window filled from the open workbook child's spreadsheet, and
' updates two cells of that workbook as it goes. OpenMechanisticForm first refuses to run when
' there are no MDI children or a mechanistic window is already open. It then finds the workbook
' child by its title, builds a MechanisticDesign form and switches it between new-design and
' overlay layouts from one cell. Finally it copies values from the "Mechanistic", "ESAL" and
' "Project Info" sheets into the form's text boxes and shows the form.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports FarPoint.Excel

Partial Public Class Main
    Inherits Form

    ''' <summary>
    ''' InitializeComponent must run first so the designer-created controls exist before any code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only one mechanistic window is allowed at a time, and it needs an open workbook child; the
    ''' form is fully filled before it is shown, so it never appears half-loaded.
    ''' </summary>
    Sub OpenMechanisticForm()
        ' With no child windows there can be neither a workbook to read nor a mechanistic window
        ' already open, so the method does nothing.
        If Me.MdiChildren.Count = 0 Then
            Exit Sub
        End If
        ' Mid(text, 1, n) takes the first n characters. "New Mechanistic" is 15 characters and
        ' "Overlay Mechanistic" is 19, matching the titles set below, so an open mechanistic
        ' window of either kind blocks a second one. A shorter title just returns the whole text.
        For ct1 As Integer = 0 To Me.MdiChildren.Count - 1
            If Mid(Me.MdiChildren(ct1).Text, 1, 15) = "New Mechanistic" Or Mid(Me.MdiChildren(ct1).Text, 1, 19) = "Overlay Mechanistic" Then
                Exit Sub
            End If
        Next
        ' Resets the cursor before the form is built, so a wait cursor set by the caller does not
        ' stay during loading.
        Cursor = Cursors.Default
        Dim TR_ As TotalResults
        ' The loop does not stop at the first match, so if several children have titles starting
        ' with "Workbook", the last one in MdiChildren is used. The child is assigned straight to
        ' a TotalResults variable.
        For ct1 As Integer = 0 To Me.MdiChildren.Count - 1
            If Mid(Me.MdiChildren(ct1).Text, 1, 8) = "Workbook" Then
                TR_ = Me.MdiChildren(ct1)
            End If
        Next
        ' Without a workbook child there is no spreadsheet to read, so no form is created.
        If TR_ Is Nothing Then
            Exit Sub
        End If

        Dim MF As New MechanisticDesign()
        ' Making this form an MDI child keeps it inside the main window and lets the title checks
        ' above find it next time.
        MF.MdiParent = Me

        'set form controls
        If TR_.FpSpread1.Sheets("Mechanistic").Cells(1, 10).Text = "Metrics" Then
            ' Only the exact text "Metrics" in Mechanistic (1,10) selects UnitType1. Any other
            ' text, including an empty cell, selects UnitType0.
            MF.UnitType1.Checked = True
            MF.UnitType0.Checked = False
        Else
            MF.UnitType1.Checked = False
            MF.UnitType0.Checked = True
        End If

        ' Each open clears the text of Mechanistic (1,11) and paints it white, so the workbook is
        ' changed even if the form is closed without saving.
        TR_.FpSpread1.Sheets("Mechanistic").Cells(1, 11).Text = Nothing
        TR_.FpSpread1.Sheets("Mechanistic").Cells(1, 11).BackColor = Color.White

        '****** Changing from New Mechanistic to Overlay ****** 
        If TR_.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Text = "New Design" Then
            ' Only the exact text "New Design" in Mechanistic (1,1) chooses this layout. The title
            ' must start with "New Mechanistic" for the duplicate check at the top to work.
            MF.Text = "New Mechanistic Design - Project: " & TR_.FpSpread1.Sheets("Project Info").Cells(0, 1).Value & " (Filename: " & gFileName & ")"
            MF.chkOverlay.Checked = False
            ' The overlay checkbox is hidden in both layouts, so the user cannot change it; its
            ' Checked state only carries the mode chosen from the cell.
            MF.chkOverlay.Visible = False
            MF.PastESAL_label.Visible = False
            MF.PastESALs.Visible = False
            MF.OverlayLbl.Visible = False
            MF.DividerLbl.Visible = False
            MF.ExistStrucLbl1.Visible = False
            MF.ExistStrucLbl2.Visible = False
            MF.Label31.Visible = False
            MF.Label33.Visible = False
            MF.Label34.Visible = False
        Else
            ' Any value other than "New Design", including an empty cell, is treated as an
            ' overlay. The title begins with "Overlay Mechanistic", which the duplicate check
            ' relies on.
            MF.Text = "Overlay Mechanistic Design - Project: " & TR_.FpSpread1.Sheets("Project Info").Cells(0, 1).Value & " (Filename: " & gFileName & ")"
            MF.chkOverlay.Checked = True
            MF.chkOverlay.Visible = False
            MF.PastESAL_label.Visible = True
            MF.PastESALs.Visible = True
            MF.OverlayLbl.Visible = True
            MF.DividerLbl.Visible = True
            MF.ExistStrucLbl1.Visible = True
            MF.ExistStrucLbl2.Visible = True
            MF.Label31.Visible = True
            MF.Label33.Visible = True
            MF.Label34.Visible = True
            ' Marks the workbook itself as an overlay in Mechanistic (13,0), in addition to
            ' setting up the form.
            TR_.FpSpread1.Sheets("Mechanistic").Cells(13, 0).Value = "Overlay"
        End If


        'load data from excel sheet to form controls

        'project name
        MF.str_ProjectName = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(0, 1).Value)

        'Location
        MF.LocationTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(3, 1).Value)

        'AADT
        MF.AADTTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(5, 1).Value)

        'Future ESALs
        MF.FutureESALs.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(10, 3).Value)

        'Past ESALs
        MF.PastESALs.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(10, 2).Value)

        ' Unless the ESAL sheet's mode cell (25,4) reads "Manual Input", values on the ESAL sheet
        ' replace the ESALs and AADT just read from the Mechanistic sheet. "#,###" adds group
        ' separators and drops decimals by rounding, so 1234567.6 shows as "1,234,568", while a
        ' zero shows as an empty string.
        If TR_.FpSpread1.Sheets("ESAL").Cells(25, 4).Value <> "Manual Input" Then
            MF.FutureESALs.Text = Format((TR_.FpSpread1.Sheets("ESAL").Cells(25, 2).Value), "#,###")
            MF.PastESALs.Text = Format((TR_.FpSpread1.Sheets("ESAL").Cells(25, 7).Value), "#,###")
            MF.AADTTxt.Text = Format((TR_.FpSpread1.Sheets("ESAL").Cells(5, 2).Value), "#,###")
        End If

        'Spring Percent
        MF.SpringPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(6, 1).Value)

        'Summer Percent
        MF.SummerPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(7, 1).Value)

        'Fall Percent
        MF.FallPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(8, 1).Value)

        'Winter Percent
        MF.WinterPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(9, 1).Value)

        'Load data
        If TR_.FpSpread1.Sheets("Mechanistic").Cells(5, 5).Value = Nothing Then
            ' An empty tire pressure cell (5,5) means no load data was saved, so defaults are
            ' used: two wheels at x = 0 and x = 13.5, and evaluation points at x = 0 and x = 6.75,
            ' halfway between them. Only slots 1 and 2 are set, so slots 3 to 6 keep whatever the
            ' form started with.
            MF.TirePressureTxt.Text = "110"
            MF.TireLoadTxt.Text = "4500"
            MF.DescriptionTxt.Text = "ESAL"

            MF.LX_1.Text = "0"
            MF.LX_2.Text = "13.5"

            MF.LY_1.Text = "0"
            MF.LY_2.Text = "0"

            MF.EX_1.Text = "0"
            MF.EX_2.Text = "6.75"

            MF.EY_1.Text = "0"
            MF.EY_2.Text = "0"
        Else
            ' Saved load data fills all six slots. Row 4 holds wheel x, row 5 wheel y, row 7
            ' evaluation x and row 8 evaluation y, each across columns 7 to 12 for slots 1 to 6.
            MF.TirePressureTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(5, 5).Value)
            MF.TireLoadTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(3, 5).Value)
            ' The load description comes from Mechanistic (2,9), a different row and column from
            ' the tire values.
            MF.DescriptionTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(2, 9).Value)

            MF.LX_1.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(4, 7).Value)
            MF.LX_2.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(4, 8).Value)
            MF.LX_3.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(4, 9).Value)
            MF.LX_4.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(4, 10).Value)
            MF.LX_5.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(4, 11).Value)
            MF.LX_6.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(4, 12).Value)

            MF.LY_1.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(5, 7).Value)
            MF.LY_2.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(5, 8).Value)
            MF.LY_3.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(5, 9).Value)
            MF.LY_4.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(5, 10).Value)
            MF.LY_5.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(5, 11).Value)
            MF.LY_6.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(5, 12).Value)

            MF.EX_1.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(7, 7).Value)
            MF.EX_2.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(7, 8).Value)
            MF.EX_3.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(7, 9).Value)
            MF.EX_4.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(7, 10).Value)
            MF.EX_5.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(7, 11).Value)
            MF.EX_6.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(7, 12).Value)

            MF.EY_1.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(8, 7).Value)
            MF.EY_2.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(8, 8).Value)
            MF.EY_3.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(8, 9).Value)
            MF.EY_4.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(8, 10).Value)
            MF.EY_5.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(8, 11).Value)
            MF.EY_6.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(8, 12).Value)
        End If

        'layer 1
        'thickness
        If TR_.FpSpread1.Sheets("Mechanistic").Cells(1, 1).Text = "New Design" Then
            ' A new design reads the saved top layer thickness from (14,1). An overlay always
            ' starts with 1.5, whatever is stored, and the number is turned into text when it is
            ' assigned.
            MF.L1ThickTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(14, 1).Value)
        Else
            MF.L1ThickTxt.Text = 1.5
        End If

        'name
        MF.L1NameTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(15, 1).Value)

        'TAI
        If TR_.FpSpread1.Sheets("Mechanistic").Cells(16, 1).Text = "Yes" Then
            ' When the layer 1 flag (16,1) reads "Yes", the four extra fields are shown and
            ' filled. The name repeats the layer name from (15,1), and the other three values come
            ' from column 4, rows 13 to 15.
            MF.TAI1CkBx.Visible = True
            MF.TAI1CkBx.Checked = True
            MF.A1NameTxt.Visible = True
            MF.A1AirTxt.Visible = True
            MF.A1AspTxt.Visible = True
            MF.A1DenTxt.Visible = True
            MF.A1NameTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(15, 1).Value)
            MF.A1AirTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(13, 4).Value)
            MF.A1AspTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(14, 4).Value)
            MF.A1DenTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(15, 4).Value)
        Else
            ' Any other flag value clears the four fields before hiding them, so no stale values
            ' from the form's designer state stay in hidden boxes.
            MF.TAI1CkBx.Visible = False
            MF.TAI1CkBx.Checked = False
            MF.A1NameTxt.Text = ""
            MF.A1AirTxt.Text = ""
            MF.A1AspTxt.Text = ""
            MF.A1DenTxt.Text = ""
            MF.A1NameTxt.Visible = False
            MF.A1AirTxt.Visible = False
            MF.A1AspTxt.Visible = False
            MF.A1DenTxt.Visible = False
        End If

        ''moduli
        MF.L1SprMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(13, 6).Value)
        ' Each layer uses a four-row block. Moduli are in column 6 and Poisson's ratios in column
        ' 7, running spring, summer, fall, winter down the rows. Layer n starts at row 13 +
        ' 5(n−1), so layer 2 uses rows 18 to 21; its thickness is at row 14 + 5(n−1), column 1,
        ' and its name at row 15 + 5(n−1).
        MF.L1SumMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(14, 6).Value)
        MF.L1FallMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(15, 6).Value)
        MF.L1WinMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(16, 6).Value)

        'Poissons Ratio
        MF.L1SprPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(13, 7).Value)
        ' These use the same rows as the moduli above, one column to the right (column 7).
        MF.L1SumPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(14, 7).Value)
        MF.L1FallPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(15, 7).Value)
        MF.L1WinPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(16, 7).Value)

        'layer 2
        'Thickness
        MF.L2ThickTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(19, 1).Value)

        'name
        MF.L2NameTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(20, 1).Value)

        'TAI
        If TR_.FpSpread1.Sheets("Mechanistic").Cells(21, 1).Text = "Yes" Then
            ' Same handling as layer 1, moved down five rows. The flag is at (21,1), the extra
            ' values at column 4, rows 18 to 20, and the name repeats layer 2's name from (20,1).
            MF.TAI2CkBx.Visible = True
            MF.TAI2CkBx.Checked = True
            MF.A2NameTxt.Visible = True
            MF.A2AirTxt.Visible = True
            MF.A2AspTxt.Visible = True
            MF.A2DenTxt.Visible = True
            MF.A2NameTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(20, 1).Value)
            MF.A2AirTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(18, 4).Value)
            MF.A2AspTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(19, 4).Value)
            MF.A2DenTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(20, 4).Value)
        Else
            ' Clearing before hiding means a layer without the flag never keeps values.
            MF.TAI2CkBx.Visible = False
            MF.TAI2CkBx.Checked = False
            MF.A2NameTxt.Text = ""
            MF.A2AirTxt.Text = ""
            MF.A2AspTxt.Text = ""
            MF.A2DenTxt.Text = ""
            MF.A2NameTxt.Visible = False
            MF.A2AirTxt.Visible = False
            MF.A2AspTxt.Visible = False
            MF.A2DenTxt.Visible = False
        End If

        'Moduli
        MF.L2SprMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(18, 6).Value)
        ' Layer 2 moduli and ratios follow the block rule with rows 18 to 21.
        MF.L2SumMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(19, 6).Value)
        MF.L2FallMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(20, 6).Value)
        MF.L2WinMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(21, 6).Value)

        'Poissons Ratio
        MF.L2SprPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(18, 7).Value)
        MF.L2SumPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(19, 7).Value)
        MF.L2FallPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(20, 7).Value)
        MF.L2WinPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(21, 7).Value)

        'layer 3
        'Thickness
        MF.L3ThickTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(24, 1).Value)

        'name
        MF.L3NameTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(25, 1).Value)

        'TAI
        If TR_.FpSpread1.Sheets("Mechanistic").Cells(26, 1).Text = "Yes" Then
            ' Layer 3 follows the same pattern with rows 23 to 26. The flag is at (26,1) and the
            ' name repeats (25,1).
            MF.TAI3CkBx.Visible = True
            MF.TAI3CkBx.Checked = True
            MF.A3NameTxt.Visible = True
            MF.A3AirTxt.Visible = True
            MF.A3AspTxt.Visible = True
            MF.A3DenTxt.Visible = True
            MF.A3NameTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(25, 1).Value)
            MF.A3AirTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(23, 4).Value)
            MF.A3AspTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(24, 4).Value)
            MF.A3DenTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(25, 4).Value)
        Else
            ' Clearing before hiding means a layer without the flag never keeps values.
            MF.TAI3CkBx.Visible = False
            MF.TAI3CkBx.Checked = False
            MF.A3NameTxt.Text = ""
            MF.A3AirTxt.Text = ""
            MF.A3AspTxt.Text = ""
            MF.A3DenTxt.Text = ""
            MF.A3NameTxt.Visible = False
            MF.A3AirTxt.Visible = False
            MF.A3AspTxt.Visible = False
            MF.A3DenTxt.Visible = False
        End If

        'Moduli
        MF.L3SprMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(23, 6).Value)
        ' Layer 3 moduli and ratios follow the block rule with rows 23 to 26.
        MF.L3SumMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(24, 6).Value)
        MF.L3FallMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(25, 6).Value)
        MF.L3WinMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(26, 6).Value)

        'Poissons Ratio
        MF.L3SprPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(23, 7).Value)
        MF.L3SumPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(24, 7).Value)
        MF.L3FallPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(25, 7).Value)
        MF.L3WinPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(26, 7).Value)

        'layer 4
        'thickness
        MF.L4ThickTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(29, 1).Value)

        'name
        MF.L4NameTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(30, 1).Value)

        'TAI
        If TR_.FpSpread1.Sheets("Mechanistic").Cells(31, 1).Text = "Yes" Then
            ' Layer 4 follows the same pattern with rows 28 to 31. The flag is at (31,1) and the
            ' name repeats (30,1).
            MF.TAI4CkBx.Visible = True
            MF.TAI4CkBx.Checked = True
            MF.A4NameTxt.Visible = True
            MF.A4AirTxt.Visible = True
            MF.A4AspTxt.Visible = True
            MF.A4DenTxt.Visible = True
            MF.A4NameTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(30, 1).Value)
            MF.A4AirTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(28, 4).Value)
            MF.A4AspTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(29, 4).Value)
            MF.A4DenTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(30, 4).Value)
        Else
            ' Clearing before hiding means a layer without the flag never keeps values.
            MF.TAI4CkBx.Visible = False
            MF.TAI4CkBx.Checked = False
            MF.A4NameTxt.Text = ""
            MF.A4AirTxt.Text = ""
            MF.A4AspTxt.Text = ""
            MF.A4DenTxt.Text = ""
            MF.A4NameTxt.Visible = False
            MF.A4AirTxt.Visible = False
            MF.A4AspTxt.Visible = False
            MF.A4DenTxt.Visible = False
        End If

        'Moduli
        MF.L4SprMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(28, 6).Value)
        ' Layer 4 moduli and ratios follow the block rule with rows 28 to 31.
        MF.L4SumMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(29, 6).Value)
        MF.L4FallMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(30, 6).Value)
        MF.L4WinMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(31, 6).Value)

        'Poissons Ratio
        MF.L4SprPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(28, 7).Value)
        MF.L4SumPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(29, 7).Value)
        MF.L4FallPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(30, 7).Value)
        MF.L4WinPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(31, 7).Value)

        'layer 5
        'thickness
        MF.L5ThickTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(34, 1).Value)

        'name
        MF.L5NameTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(35, 1).Value)

        ' Layer 5 reads no flag and has no extra fields. Only thickness, name and the seasonal
        ' values at rows 33 to 36 in columns 6 and 7 are loaded.
        MF.L5SprMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(33, 6).Value)
        MF.L5SumMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(34, 6).Value)
        MF.L5FallMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(35, 6).Value)
        MF.L5WinMTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(36, 6).Value)

        MF.L5SprPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(33, 7).Value)
        MF.L5SumPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(34, 7).Value)
        MF.L5FallPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(35, 7).Value)
        MF.L5WinPTxt.Text = CStr(TR_.FpSpread1.Sheets("Mechanistic").Cells(36, 7).Value)

        ' The form is shown only after every field is set. BringToFront puts it above the workbook
        ' and any other MDI children.
        MF.Show()
        MF.BringToFront()

        ' Sets the default cursor again once the form is visible.
        Cursor = Cursors.Default

    End Sub


End Class
