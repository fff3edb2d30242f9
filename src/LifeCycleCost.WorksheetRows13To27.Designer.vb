Partial Class LifeCycleCost
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType46 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType47 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType48 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType49 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType50 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType51 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType52 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType53 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType54 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType55 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType56 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType57 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType58 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType59 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType60 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType61 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType62 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType63 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType64 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType65 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType66 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType67 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType68 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType69 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType70 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType71 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType72 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType73 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType74 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType75 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType76 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType77 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType78 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType79 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType80 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType81 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType82 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType83 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType84 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType85 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType86 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType87 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType88 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType89 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType90 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType91 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType92 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType93 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType94 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType95 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType96 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType97 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType98 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType99 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType100 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType101 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType102 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType103 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType104 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType105 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType106 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType107 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType108 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType109 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType110 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType111 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType112 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType113 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType114 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType115 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType116 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType117 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType118 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType119 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType120 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType121 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType122 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType123 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType124 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType125 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType126 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType

        'NumberCellType13
        '
        NumberCellType13.DecimalPlaces = 0
        NumberCellType13.MaximumValue = 99999999999999.0R
        NumberCellType13.MinimumValue = -99999999999999.0R
        NumberCellType13.Separator = ","
        NumberCellType13.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(13, 9).CellType = NumberCellType13
        Me.FpSpread1_Sheet1.Cells.Get(13, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(13, 9).Locked = True
        '
        'NumberCellType14
        '
        NumberCellType14.DecimalPlaces = 0
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        NumberCellType14.Separator = ","
        NumberCellType14.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(13, 10).CellType = NumberCellType14
        Me.FpSpread1_Sheet1.Cells.Get(13, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(13, 10).Locked = True
        '
        'NumberCellType15
        '
        NumberCellType15.DecimalPlaces = 0
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        NumberCellType15.Separator = ","
        NumberCellType15.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(13, 11).CellType = NumberCellType15
        Me.FpSpread1_Sheet1.Cells.Get(13, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(14, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType16
        '
        NumberCellType16.DecimalPlaces = 0
        NumberCellType16.MaximumValue = 99999999999999.0R
        NumberCellType16.MinimumValue = -99999999999999.0R
        NumberCellType16.Separator = ","
        NumberCellType16.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(14, 4).CellType = NumberCellType16
        Me.FpSpread1_Sheet1.Cells.Get(14, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType17
        '
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 99999999999999.0R
        NumberCellType17.MinimumValue = -99999999999999.0R
        NumberCellType17.Separator = ","
        NumberCellType17.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(14, 5).CellType = NumberCellType17
        Me.FpSpread1_Sheet1.Cells.Get(14, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType18
        '
        NumberCellType18.DecimalPlaces = 2
        NumberCellType18.MaximumValue = 99999999999999.0R
        NumberCellType18.MinimumValue = -99999999999999.0R
        NumberCellType18.Separator = ","
        NumberCellType18.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(14, 6).CellType = NumberCellType18
        Me.FpSpread1_Sheet1.Cells.Get(14, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType19
        '
        NumberCellType19.DecimalPlaces = 0
        NumberCellType19.MaximumValue = 99999999999999.0R
        NumberCellType19.MinimumValue = -99999999999999.0R
        NumberCellType19.Separator = ","
        NumberCellType19.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(14, 7).CellType = NumberCellType19
        Me.FpSpread1_Sheet1.Cells.Get(14, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(14, 7).Locked = True
        '
        'NumberCellType20
        '
        NumberCellType20.DecimalPlaces = 0
        NumberCellType20.MaximumValue = 99999999999999.0R
        NumberCellType20.MinimumValue = -99999999999999.0R
        NumberCellType20.Separator = ","
        NumberCellType20.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(14, 8).CellType = NumberCellType20
        Me.FpSpread1_Sheet1.Cells.Get(14, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(14, 8).Locked = True
        '
        'NumberCellType21
        '
        NumberCellType21.DecimalPlaces = 0
        NumberCellType21.MaximumValue = 99999999999999.0R
        NumberCellType21.MinimumValue = -99999999999999.0R
        NumberCellType21.Separator = ","
        NumberCellType21.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(14, 9).CellType = NumberCellType21
        Me.FpSpread1_Sheet1.Cells.Get(14, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(14, 9).Locked = True
        '
        'NumberCellType22
        '
        NumberCellType22.DecimalPlaces = 0
        NumberCellType22.MaximumValue = 99999999999999.0R
        NumberCellType22.MinimumValue = -99999999999999.0R
        NumberCellType22.Separator = ","
        NumberCellType22.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(14, 10).CellType = NumberCellType22
        Me.FpSpread1_Sheet1.Cells.Get(14, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(14, 10).Locked = True
        '
        'NumberCellType23
        '
        NumberCellType23.DecimalPlaces = 0
        NumberCellType23.MaximumValue = 99999999999999.0R
        NumberCellType23.MinimumValue = -99999999999999.0R
        NumberCellType23.Separator = ","
        NumberCellType23.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(14, 11).CellType = NumberCellType23
        Me.FpSpread1_Sheet1.Cells.Get(14, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(15, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType24
        '
        NumberCellType24.DecimalPlaces = 0
        NumberCellType24.MaximumValue = 99999999999999.0R
        NumberCellType24.MinimumValue = -99999999999999.0R
        NumberCellType24.Separator = ","
        NumberCellType24.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(15, 4).CellType = NumberCellType24
        Me.FpSpread1_Sheet1.Cells.Get(15, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType25
        '
        NumberCellType25.DecimalPlaces = 0
        NumberCellType25.MaximumValue = 99999999999999.0R
        NumberCellType25.MinimumValue = -99999999999999.0R
        NumberCellType25.Separator = ","
        NumberCellType25.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(15, 5).CellType = NumberCellType25
        Me.FpSpread1_Sheet1.Cells.Get(15, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType26
        '
        NumberCellType26.DecimalPlaces = 2
        NumberCellType26.MaximumValue = 99999999999999.0R
        NumberCellType26.MinimumValue = -99999999999999.0R
        NumberCellType26.Separator = ","
        NumberCellType26.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(15, 6).CellType = NumberCellType26
        Me.FpSpread1_Sheet1.Cells.Get(15, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType27
        '
        NumberCellType27.DecimalPlaces = 0
        NumberCellType27.MaximumValue = 99999999999999.0R
        NumberCellType27.MinimumValue = -99999999999999.0R
        NumberCellType27.Separator = ","
        NumberCellType27.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(15, 7).CellType = NumberCellType27
        Me.FpSpread1_Sheet1.Cells.Get(15, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(15, 7).Locked = True
        '
        'NumberCellType28
        '
        NumberCellType28.DecimalPlaces = 0
        NumberCellType28.MaximumValue = 99999999999999.0R
        NumberCellType28.MinimumValue = -99999999999999.0R
        NumberCellType28.Separator = ","
        NumberCellType28.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(15, 8).CellType = NumberCellType28
        Me.FpSpread1_Sheet1.Cells.Get(15, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(15, 8).Locked = True
        '
        'NumberCellType29
        '
        NumberCellType29.DecimalPlaces = 0
        NumberCellType29.MaximumValue = 99999999999999.0R
        NumberCellType29.MinimumValue = -99999999999999.0R
        NumberCellType29.Separator = ","
        NumberCellType29.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(15, 9).CellType = NumberCellType29
        Me.FpSpread1_Sheet1.Cells.Get(15, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(15, 9).Locked = True
        '
        'NumberCellType30
        '
        NumberCellType30.DecimalPlaces = 0
        NumberCellType30.MaximumValue = 99999999999999.0R
        NumberCellType30.MinimumValue = -99999999999999.0R
        NumberCellType30.Separator = ","
        NumberCellType30.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(15, 10).CellType = NumberCellType30
        Me.FpSpread1_Sheet1.Cells.Get(15, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(15, 10).Locked = True
        '
        'NumberCellType31
        '
        NumberCellType31.DecimalPlaces = 0
        NumberCellType31.MaximumValue = 99999999999999.0R
        NumberCellType31.MinimumValue = -99999999999999.0R
        NumberCellType31.Separator = ","
        NumberCellType31.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(15, 11).CellType = NumberCellType31
        Me.FpSpread1_Sheet1.Cells.Get(15, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(16, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType32
        '
        NumberCellType32.DecimalPlaces = 0
        NumberCellType32.MaximumValue = 99999999999999.0R
        NumberCellType32.MinimumValue = -99999999999999.0R
        NumberCellType32.Separator = ","
        NumberCellType32.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(16, 4).CellType = NumberCellType32
        Me.FpSpread1_Sheet1.Cells.Get(16, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType33
        '
        NumberCellType33.DecimalPlaces = 0
        NumberCellType33.MaximumValue = 99999999999999.0R
        NumberCellType33.MinimumValue = -99999999999999.0R
        NumberCellType33.Separator = ","
        NumberCellType33.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(16, 5).CellType = NumberCellType33
        Me.FpSpread1_Sheet1.Cells.Get(16, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType34
        '
        NumberCellType34.DecimalPlaces = 2
        NumberCellType34.MaximumValue = 99999999999999.0R
        NumberCellType34.MinimumValue = -99999999999999.0R
        NumberCellType34.Separator = ","
        NumberCellType34.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(16, 6).CellType = NumberCellType34
        Me.FpSpread1_Sheet1.Cells.Get(16, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType35
        '
        NumberCellType35.DecimalPlaces = 0
        NumberCellType35.MaximumValue = 99999999999999.0R
        NumberCellType35.MinimumValue = -99999999999999.0R
        NumberCellType35.Separator = ","
        NumberCellType35.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(16, 7).CellType = NumberCellType35
        Me.FpSpread1_Sheet1.Cells.Get(16, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(16, 7).Locked = True
        '
        'NumberCellType36
        '
        NumberCellType36.DecimalPlaces = 0
        NumberCellType36.MaximumValue = 99999999999999.0R
        NumberCellType36.MinimumValue = -99999999999999.0R
        NumberCellType36.Separator = ","
        NumberCellType36.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(16, 8).CellType = NumberCellType36
        Me.FpSpread1_Sheet1.Cells.Get(16, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(16, 8).Locked = True
        '
        'NumberCellType37
        '
        NumberCellType37.DecimalPlaces = 0
        NumberCellType37.MaximumValue = 99999999999999.0R
        NumberCellType37.MinimumValue = -99999999999999.0R
        NumberCellType37.Separator = ","
        NumberCellType37.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(16, 9).CellType = NumberCellType37
        Me.FpSpread1_Sheet1.Cells.Get(16, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(16, 9).Locked = True
        '
        'NumberCellType38
        '
        NumberCellType38.DecimalPlaces = 0
        NumberCellType38.MaximumValue = 99999999999999.0R
        NumberCellType38.MinimumValue = -99999999999999.0R
        NumberCellType38.Separator = ","
        NumberCellType38.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(16, 10).CellType = NumberCellType38
        Me.FpSpread1_Sheet1.Cells.Get(16, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(16, 10).Locked = True
        '
        'NumberCellType39
        '
        NumberCellType39.DecimalPlaces = 0
        NumberCellType39.MaximumValue = 99999999999999.0R
        NumberCellType39.MinimumValue = -99999999999999.0R
        NumberCellType39.Separator = ","
        NumberCellType39.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(16, 11).CellType = NumberCellType39
        Me.FpSpread1_Sheet1.Cells.Get(16, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(17, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType40
        '
        NumberCellType40.DecimalPlaces = 0
        NumberCellType40.MaximumValue = 99999999999999.0R
        NumberCellType40.MinimumValue = -99999999999999.0R
        NumberCellType40.Separator = ","
        NumberCellType40.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(17, 4).CellType = NumberCellType40
        Me.FpSpread1_Sheet1.Cells.Get(17, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType41
        '
        NumberCellType41.DecimalPlaces = 0
        NumberCellType41.MaximumValue = 99999999999999.0R
        NumberCellType41.MinimumValue = -99999999999999.0R
        NumberCellType41.Separator = ","
        NumberCellType41.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(17, 5).CellType = NumberCellType41
        Me.FpSpread1_Sheet1.Cells.Get(17, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType42
        '
        NumberCellType42.DecimalPlaces = 2
        NumberCellType42.MaximumValue = 99999999999999.0R
        NumberCellType42.MinimumValue = -99999999999999.0R
        NumberCellType42.Separator = ","
        NumberCellType42.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(17, 6).CellType = NumberCellType42
        Me.FpSpread1_Sheet1.Cells.Get(17, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType43
        '
        NumberCellType43.DecimalPlaces = 0
        NumberCellType43.MaximumValue = 99999999999999.0R
        NumberCellType43.MinimumValue = -99999999999999.0R
        NumberCellType43.Separator = ","
        NumberCellType43.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(17, 7).CellType = NumberCellType43
        Me.FpSpread1_Sheet1.Cells.Get(17, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(17, 7).Locked = True
        '
        'NumberCellType44
        '
        NumberCellType44.DecimalPlaces = 0
        NumberCellType44.MaximumValue = 99999999999999.0R
        NumberCellType44.MinimumValue = -99999999999999.0R
        NumberCellType44.Separator = ","
        NumberCellType44.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(17, 8).CellType = NumberCellType44
        Me.FpSpread1_Sheet1.Cells.Get(17, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(17, 8).Locked = True
        '
        'NumberCellType45
        '
        NumberCellType45.DecimalPlaces = 0
        NumberCellType45.MaximumValue = 99999999999999.0R
        NumberCellType45.MinimumValue = -99999999999999.0R
        NumberCellType45.Separator = ","
        NumberCellType45.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(17, 9).CellType = NumberCellType45
        Me.FpSpread1_Sheet1.Cells.Get(17, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(17, 9).Locked = True
        '
        'NumberCellType46
        '
        NumberCellType46.DecimalPlaces = 0
        NumberCellType46.MaximumValue = 99999999999999.0R
        NumberCellType46.MinimumValue = -99999999999999.0R
        NumberCellType46.Separator = ","
        NumberCellType46.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(17, 10).CellType = NumberCellType46
        Me.FpSpread1_Sheet1.Cells.Get(17, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(17, 10).Locked = True
        '
        'NumberCellType47
        '
        NumberCellType47.DecimalPlaces = 0
        NumberCellType47.MaximumValue = 99999999999999.0R
        NumberCellType47.MinimumValue = -99999999999999.0R
        NumberCellType47.Separator = ","
        NumberCellType47.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(17, 11).CellType = NumberCellType47
        Me.FpSpread1_Sheet1.Cells.Get(17, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(18, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType48
        '
        NumberCellType48.DecimalPlaces = 0
        NumberCellType48.MaximumValue = 99999999999999.0R
        NumberCellType48.MinimumValue = -99999999999999.0R
        NumberCellType48.Separator = ","
        NumberCellType48.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(18, 4).CellType = NumberCellType48
        Me.FpSpread1_Sheet1.Cells.Get(18, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType49
        '
        NumberCellType49.DecimalPlaces = 0
        NumberCellType49.MaximumValue = 99999999999999.0R
        NumberCellType49.MinimumValue = -99999999999999.0R
        NumberCellType49.Separator = ","
        NumberCellType49.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(18, 5).CellType = NumberCellType49
        Me.FpSpread1_Sheet1.Cells.Get(18, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType50
        '
        NumberCellType50.DecimalPlaces = 2
        NumberCellType50.MaximumValue = 99999999999999.0R
        NumberCellType50.MinimumValue = -99999999999999.0R
        NumberCellType50.Separator = ","
        NumberCellType50.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(18, 6).CellType = NumberCellType50
        Me.FpSpread1_Sheet1.Cells.Get(18, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType51
        '
        NumberCellType51.DecimalPlaces = 0
        NumberCellType51.MaximumValue = 99999999999999.0R
        NumberCellType51.MinimumValue = -99999999999999.0R
        NumberCellType51.Separator = ","
        NumberCellType51.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(18, 7).CellType = NumberCellType51
        Me.FpSpread1_Sheet1.Cells.Get(18, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(18, 7).Locked = True
        '
        'NumberCellType52
        '
        NumberCellType52.DecimalPlaces = 0
        NumberCellType52.MaximumValue = 99999999999999.0R
        NumberCellType52.MinimumValue = -99999999999999.0R
        NumberCellType52.Separator = ","
        NumberCellType52.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(18, 8).CellType = NumberCellType52
        Me.FpSpread1_Sheet1.Cells.Get(18, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(18, 8).Locked = True
        '
        'NumberCellType53
        '
        NumberCellType53.DecimalPlaces = 0
        NumberCellType53.MaximumValue = 99999999999999.0R
        NumberCellType53.MinimumValue = -99999999999999.0R
        NumberCellType53.Separator = ","
        NumberCellType53.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(18, 9).CellType = NumberCellType53
        Me.FpSpread1_Sheet1.Cells.Get(18, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(18, 9).Locked = True
        '
        'NumberCellType54
        '
        NumberCellType54.DecimalPlaces = 0
        NumberCellType54.MaximumValue = 99999999999999.0R
        NumberCellType54.MinimumValue = -99999999999999.0R
        NumberCellType54.Separator = ","
        NumberCellType54.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(18, 10).CellType = NumberCellType54
        Me.FpSpread1_Sheet1.Cells.Get(18, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(18, 10).Locked = True
        '
        'NumberCellType55
        '
        NumberCellType55.DecimalPlaces = 0
        NumberCellType55.MaximumValue = 99999999999999.0R
        NumberCellType55.MinimumValue = -99999999999999.0R
        NumberCellType55.Separator = ","
        NumberCellType55.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(18, 11).CellType = NumberCellType55
        Me.FpSpread1_Sheet1.Cells.Get(18, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(19, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType56
        '
        NumberCellType56.DecimalPlaces = 0
        NumberCellType56.MaximumValue = 99999999999999.0R
        NumberCellType56.MinimumValue = -99999999999999.0R
        NumberCellType56.Separator = ","
        NumberCellType56.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(19, 4).CellType = NumberCellType56
        Me.FpSpread1_Sheet1.Cells.Get(19, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType57
        '
        NumberCellType57.DecimalPlaces = 0
        NumberCellType57.MaximumValue = 99999999999999.0R
        NumberCellType57.MinimumValue = -99999999999999.0R
        NumberCellType57.Separator = ","
        NumberCellType57.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(19, 5).CellType = NumberCellType57
        Me.FpSpread1_Sheet1.Cells.Get(19, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType58
        '
        NumberCellType58.DecimalPlaces = 2
        NumberCellType58.MaximumValue = 99999999999999.0R
        NumberCellType58.MinimumValue = -99999999999999.0R
        NumberCellType58.Separator = ","
        NumberCellType58.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(19, 6).CellType = NumberCellType58
        Me.FpSpread1_Sheet1.Cells.Get(19, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType59
        '
        NumberCellType59.DecimalPlaces = 0
        NumberCellType59.MaximumValue = 99999999999999.0R
        NumberCellType59.MinimumValue = -99999999999999.0R
        NumberCellType59.Separator = ","
        NumberCellType59.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(19, 7).CellType = NumberCellType59
        Me.FpSpread1_Sheet1.Cells.Get(19, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(19, 7).Locked = True
        '
        'NumberCellType60
        '
        NumberCellType60.DecimalPlaces = 0
        NumberCellType60.MaximumValue = 99999999999999.0R
        NumberCellType60.MinimumValue = -99999999999999.0R
        NumberCellType60.Separator = ","
        NumberCellType60.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(19, 8).CellType = NumberCellType60
        Me.FpSpread1_Sheet1.Cells.Get(19, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(19, 8).Locked = True
        '
        'NumberCellType61
        '
        NumberCellType61.DecimalPlaces = 0
        NumberCellType61.MaximumValue = 99999999999999.0R
        NumberCellType61.MinimumValue = -99999999999999.0R
        NumberCellType61.Separator = ","
        NumberCellType61.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(19, 9).CellType = NumberCellType61
        Me.FpSpread1_Sheet1.Cells.Get(19, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(19, 9).Locked = True
        '
        'NumberCellType62
        '
        NumberCellType62.DecimalPlaces = 0
        NumberCellType62.MaximumValue = 99999999999999.0R
        NumberCellType62.MinimumValue = -99999999999999.0R
        NumberCellType62.Separator = ","
        NumberCellType62.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(19, 10).CellType = NumberCellType62
        Me.FpSpread1_Sheet1.Cells.Get(19, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(19, 10).Locked = True
        '
        'NumberCellType63
        '
        NumberCellType63.DecimalPlaces = 0
        NumberCellType63.MaximumValue = 99999999999999.0R
        NumberCellType63.MinimumValue = -99999999999999.0R
        NumberCellType63.Separator = ","
        NumberCellType63.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(19, 11).CellType = NumberCellType63
        Me.FpSpread1_Sheet1.Cells.Get(19, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(20, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType64
        '
        NumberCellType64.DecimalPlaces = 0
        NumberCellType64.MaximumValue = 99999999999999.0R
        NumberCellType64.MinimumValue = -99999999999999.0R
        NumberCellType64.Separator = ","
        NumberCellType64.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(20, 4).CellType = NumberCellType64
        Me.FpSpread1_Sheet1.Cells.Get(20, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType65
        '
        NumberCellType65.DecimalPlaces = 0
        NumberCellType65.MaximumValue = 99999999999999.0R
        NumberCellType65.MinimumValue = -99999999999999.0R
        NumberCellType65.Separator = ","
        NumberCellType65.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(20, 5).CellType = NumberCellType65
        Me.FpSpread1_Sheet1.Cells.Get(20, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType66
        '
        NumberCellType66.DecimalPlaces = 2
        NumberCellType66.MaximumValue = 99999999999999.0R
        NumberCellType66.MinimumValue = -99999999999999.0R
        NumberCellType66.Separator = ","
        NumberCellType66.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(20, 6).CellType = NumberCellType66
        Me.FpSpread1_Sheet1.Cells.Get(20, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType67
        '
        NumberCellType67.DecimalPlaces = 0
        NumberCellType67.MaximumValue = 99999999999999.0R
        NumberCellType67.MinimumValue = -99999999999999.0R
        NumberCellType67.Separator = ","
        NumberCellType67.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(20, 7).CellType = NumberCellType67
        Me.FpSpread1_Sheet1.Cells.Get(20, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(20, 7).Locked = True
        '
        'NumberCellType68
        '
        NumberCellType68.DecimalPlaces = 0
        NumberCellType68.MaximumValue = 99999999999999.0R
        NumberCellType68.MinimumValue = -99999999999999.0R
        NumberCellType68.Separator = ","
        NumberCellType68.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(20, 8).CellType = NumberCellType68
        Me.FpSpread1_Sheet1.Cells.Get(20, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(20, 8).Locked = True
        '
        'NumberCellType69
        '
        NumberCellType69.DecimalPlaces = 0
        NumberCellType69.MaximumValue = 99999999999999.0R
        NumberCellType69.MinimumValue = -99999999999999.0R
        NumberCellType69.Separator = ","
        NumberCellType69.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(20, 9).CellType = NumberCellType69
        Me.FpSpread1_Sheet1.Cells.Get(20, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(20, 9).Locked = True
        '
        'NumberCellType70
        '
        NumberCellType70.DecimalPlaces = 0
        NumberCellType70.MaximumValue = 99999999999999.0R
        NumberCellType70.MinimumValue = -99999999999999.0R
        NumberCellType70.Separator = ","
        NumberCellType70.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(20, 10).CellType = NumberCellType70
        Me.FpSpread1_Sheet1.Cells.Get(20, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(20, 10).Locked = True
        '
        'NumberCellType71
        '
        NumberCellType71.DecimalPlaces = 0
        NumberCellType71.MaximumValue = 99999999999999.0R
        NumberCellType71.MinimumValue = -99999999999999.0R
        NumberCellType71.Separator = ","
        NumberCellType71.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(20, 11).CellType = NumberCellType71
        Me.FpSpread1_Sheet1.Cells.Get(20, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(21, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType72
        '
        NumberCellType72.DecimalPlaces = 0
        NumberCellType72.MaximumValue = 99999999999999.0R
        NumberCellType72.MinimumValue = -99999999999999.0R
        NumberCellType72.Separator = ","
        NumberCellType72.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(21, 4).CellType = NumberCellType72
        Me.FpSpread1_Sheet1.Cells.Get(21, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType73
        '
        NumberCellType73.DecimalPlaces = 0
        NumberCellType73.MaximumValue = 99999999999999.0R
        NumberCellType73.MinimumValue = -99999999999999.0R
        NumberCellType73.Separator = ","
        NumberCellType73.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(21, 5).CellType = NumberCellType73
        Me.FpSpread1_Sheet1.Cells.Get(21, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType74
        '
        NumberCellType74.DecimalPlaces = 2
        NumberCellType74.MaximumValue = 99999999999999.0R
        NumberCellType74.MinimumValue = -99999999999999.0R
        NumberCellType74.Separator = ","
        NumberCellType74.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(21, 6).CellType = NumberCellType74
        Me.FpSpread1_Sheet1.Cells.Get(21, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType75
        '
        NumberCellType75.DecimalPlaces = 0
        NumberCellType75.MaximumValue = 99999999999999.0R
        NumberCellType75.MinimumValue = -99999999999999.0R
        NumberCellType75.Separator = ","
        NumberCellType75.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(21, 7).CellType = NumberCellType75
        Me.FpSpread1_Sheet1.Cells.Get(21, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(21, 7).Locked = True
        '
        'NumberCellType76
        '
        NumberCellType76.DecimalPlaces = 0
        NumberCellType76.MaximumValue = 99999999999999.0R
        NumberCellType76.MinimumValue = -99999999999999.0R
        NumberCellType76.Separator = ","
        NumberCellType76.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(21, 8).CellType = NumberCellType76
        Me.FpSpread1_Sheet1.Cells.Get(21, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(21, 8).Locked = True
        '
        'NumberCellType77
        '
        NumberCellType77.DecimalPlaces = 0
        NumberCellType77.MaximumValue = 99999999999999.0R
        NumberCellType77.MinimumValue = -99999999999999.0R
        NumberCellType77.Separator = ","
        NumberCellType77.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(21, 9).CellType = NumberCellType77
        Me.FpSpread1_Sheet1.Cells.Get(21, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(21, 9).Locked = True
        '
        'NumberCellType78
        '
        NumberCellType78.DecimalPlaces = 0
        NumberCellType78.MaximumValue = 99999999999999.0R
        NumberCellType78.MinimumValue = -99999999999999.0R
        NumberCellType78.Separator = ","
        NumberCellType78.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(21, 10).CellType = NumberCellType78
        Me.FpSpread1_Sheet1.Cells.Get(21, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(21, 10).Locked = True
        '
        'NumberCellType79
        '
        NumberCellType79.DecimalPlaces = 0
        NumberCellType79.MaximumValue = 99999999999999.0R
        NumberCellType79.MinimumValue = -99999999999999.0R
        NumberCellType79.Separator = ","
        NumberCellType79.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(21, 11).CellType = NumberCellType79
        Me.FpSpread1_Sheet1.Cells.Get(21, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(22, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType80
        '
        NumberCellType80.DecimalPlaces = 0
        NumberCellType80.MaximumValue = 99999999999999.0R
        NumberCellType80.MinimumValue = -99999999999999.0R
        NumberCellType80.Separator = ","
        NumberCellType80.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(22, 4).CellType = NumberCellType80
        Me.FpSpread1_Sheet1.Cells.Get(22, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType81
        '
        NumberCellType81.DecimalPlaces = 0
        NumberCellType81.MaximumValue = 99999999999999.0R
        NumberCellType81.MinimumValue = -99999999999999.0R
        NumberCellType81.Separator = ","
        NumberCellType81.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(22, 5).CellType = NumberCellType81
        Me.FpSpread1_Sheet1.Cells.Get(22, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType82
        '
        NumberCellType82.DecimalPlaces = 2
        NumberCellType82.MaximumValue = 99999999999999.0R
        NumberCellType82.MinimumValue = -99999999999999.0R
        NumberCellType82.Separator = ","
        NumberCellType82.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(22, 6).CellType = NumberCellType82
        Me.FpSpread1_Sheet1.Cells.Get(22, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType83
        '
        NumberCellType83.DecimalPlaces = 0
        NumberCellType83.MaximumValue = 99999999999999.0R
        NumberCellType83.MinimumValue = -99999999999999.0R
        NumberCellType83.Separator = ","
        NumberCellType83.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(22, 7).CellType = NumberCellType83
        Me.FpSpread1_Sheet1.Cells.Get(22, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(22, 7).Locked = True
        '
        'NumberCellType84
        '
        NumberCellType84.DecimalPlaces = 0
        NumberCellType84.MaximumValue = 99999999999999.0R
        NumberCellType84.MinimumValue = -99999999999999.0R
        NumberCellType84.Separator = ","
        NumberCellType84.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(22, 8).CellType = NumberCellType84
        Me.FpSpread1_Sheet1.Cells.Get(22, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(22, 8).Locked = True
        '
        'NumberCellType85
        '
        NumberCellType85.DecimalPlaces = 0
        NumberCellType85.MaximumValue = 99999999999999.0R
        NumberCellType85.MinimumValue = -99999999999999.0R
        NumberCellType85.Separator = ","
        NumberCellType85.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(22, 9).CellType = NumberCellType85
        Me.FpSpread1_Sheet1.Cells.Get(22, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(22, 9).Locked = True
        '
        'NumberCellType86
        '
        NumberCellType86.DecimalPlaces = 0
        NumberCellType86.MaximumValue = 99999999999999.0R
        NumberCellType86.MinimumValue = -99999999999999.0R
        NumberCellType86.Separator = ","
        NumberCellType86.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(22, 10).CellType = NumberCellType86
        Me.FpSpread1_Sheet1.Cells.Get(22, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(22, 10).Locked = True
        '
        'NumberCellType87
        '
        NumberCellType87.DecimalPlaces = 0
        NumberCellType87.MaximumValue = 99999999999999.0R
        NumberCellType87.MinimumValue = -99999999999999.0R
        NumberCellType87.Separator = ","
        NumberCellType87.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(22, 11).CellType = NumberCellType87
        Me.FpSpread1_Sheet1.Cells.Get(22, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(23, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType88
        '
        NumberCellType88.DecimalPlaces = 0
        NumberCellType88.MaximumValue = 99999999999999.0R
        NumberCellType88.MinimumValue = -99999999999999.0R
        NumberCellType88.Separator = ","
        NumberCellType88.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(23, 4).CellType = NumberCellType88
        Me.FpSpread1_Sheet1.Cells.Get(23, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType89
        '
        NumberCellType89.DecimalPlaces = 0
        NumberCellType89.MaximumValue = 99999999999999.0R
        NumberCellType89.MinimumValue = -99999999999999.0R
        NumberCellType89.Separator = ","
        NumberCellType89.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(23, 5).CellType = NumberCellType89
        Me.FpSpread1_Sheet1.Cells.Get(23, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType90
        '
        NumberCellType90.DecimalPlaces = 2
        NumberCellType90.MaximumValue = 99999999999999.0R
        NumberCellType90.MinimumValue = -99999999999999.0R
        NumberCellType90.Separator = ","
        NumberCellType90.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(23, 6).CellType = NumberCellType90
        Me.FpSpread1_Sheet1.Cells.Get(23, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType91
        '
        NumberCellType91.DecimalPlaces = 0
        NumberCellType91.MaximumValue = 99999999999999.0R
        NumberCellType91.MinimumValue = -99999999999999.0R
        NumberCellType91.Separator = ","
        NumberCellType91.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(23, 7).CellType = NumberCellType91
        Me.FpSpread1_Sheet1.Cells.Get(23, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(23, 7).Locked = True
        '
        'NumberCellType92
        '
        NumberCellType92.DecimalPlaces = 0
        NumberCellType92.MaximumValue = 99999999999999.0R
        NumberCellType92.MinimumValue = -99999999999999.0R
        NumberCellType92.Separator = ","
        NumberCellType92.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(23, 8).CellType = NumberCellType92
        Me.FpSpread1_Sheet1.Cells.Get(23, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(23, 8).Locked = True
        '
        'NumberCellType93
        '
        NumberCellType93.DecimalPlaces = 0
        NumberCellType93.MaximumValue = 99999999999999.0R
        NumberCellType93.MinimumValue = -99999999999999.0R
        NumberCellType93.Separator = ","
        NumberCellType93.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(23, 9).CellType = NumberCellType93
        Me.FpSpread1_Sheet1.Cells.Get(23, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(23, 9).Locked = True
        '
        'NumberCellType94
        '
        NumberCellType94.DecimalPlaces = 0
        NumberCellType94.MaximumValue = 99999999999999.0R
        NumberCellType94.MinimumValue = -99999999999999.0R
        NumberCellType94.Separator = ","
        NumberCellType94.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(23, 10).CellType = NumberCellType94
        Me.FpSpread1_Sheet1.Cells.Get(23, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(23, 10).Locked = True
        '
        'NumberCellType95
        '
        NumberCellType95.DecimalPlaces = 0
        NumberCellType95.MaximumValue = 99999999999999.0R
        NumberCellType95.MinimumValue = -99999999999999.0R
        NumberCellType95.Separator = ","
        NumberCellType95.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(23, 11).CellType = NumberCellType95
        Me.FpSpread1_Sheet1.Cells.Get(23, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(24, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType96
        '
        NumberCellType96.DecimalPlaces = 0
        NumberCellType96.MaximumValue = 99999999999999.0R
        NumberCellType96.MinimumValue = -99999999999999.0R
        NumberCellType96.Separator = ","
        NumberCellType96.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(24, 4).CellType = NumberCellType96
        Me.FpSpread1_Sheet1.Cells.Get(24, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType97
        '
        NumberCellType97.DecimalPlaces = 0
        NumberCellType97.MaximumValue = 99999999999999.0R
        NumberCellType97.MinimumValue = -99999999999999.0R
        NumberCellType97.Separator = ","
        NumberCellType97.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(24, 5).CellType = NumberCellType97
        Me.FpSpread1_Sheet1.Cells.Get(24, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType98
        '
        NumberCellType98.DecimalPlaces = 2
        NumberCellType98.MaximumValue = 99999999999999.0R
        NumberCellType98.MinimumValue = -99999999999999.0R
        NumberCellType98.Separator = ","
        NumberCellType98.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(24, 6).CellType = NumberCellType98
        Me.FpSpread1_Sheet1.Cells.Get(24, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType99
        '
        NumberCellType99.DecimalPlaces = 0
        NumberCellType99.MaximumValue = 99999999999999.0R
        NumberCellType99.MinimumValue = -99999999999999.0R
        NumberCellType99.Separator = ","
        NumberCellType99.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(24, 7).CellType = NumberCellType99
        Me.FpSpread1_Sheet1.Cells.Get(24, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(24, 7).Locked = True
        '
        'NumberCellType100
        '
        NumberCellType100.DecimalPlaces = 0
        NumberCellType100.MaximumValue = 99999999999999.0R
        NumberCellType100.MinimumValue = -99999999999999.0R
        NumberCellType100.Separator = ","
        NumberCellType100.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(24, 8).CellType = NumberCellType100
        Me.FpSpread1_Sheet1.Cells.Get(24, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(24, 8).Locked = True
        '
        'NumberCellType101
        '
        NumberCellType101.DecimalPlaces = 0
        NumberCellType101.MaximumValue = 99999999999999.0R
        NumberCellType101.MinimumValue = -99999999999999.0R
        NumberCellType101.Separator = ","
        NumberCellType101.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(24, 9).CellType = NumberCellType101
        Me.FpSpread1_Sheet1.Cells.Get(24, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(24, 9).Locked = True
        '
        'NumberCellType102
        '
        NumberCellType102.DecimalPlaces = 0
        NumberCellType102.MaximumValue = 99999999999999.0R
        NumberCellType102.MinimumValue = -99999999999999.0R
        NumberCellType102.Separator = ","
        NumberCellType102.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(24, 10).CellType = NumberCellType102
        Me.FpSpread1_Sheet1.Cells.Get(24, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(24, 10).Locked = True
        '
        'NumberCellType103
        '
        NumberCellType103.DecimalPlaces = 0
        NumberCellType103.MaximumValue = 99999999999999.0R
        NumberCellType103.MinimumValue = -99999999999999.0R
        NumberCellType103.Separator = ","
        NumberCellType103.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(24, 11).CellType = NumberCellType103
        Me.FpSpread1_Sheet1.Cells.Get(24, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(25, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType104
        '
        NumberCellType104.DecimalPlaces = 0
        NumberCellType104.MaximumValue = 99999999999999.0R
        NumberCellType104.MinimumValue = -99999999999999.0R
        NumberCellType104.Separator = ","
        NumberCellType104.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(25, 4).CellType = NumberCellType104
        Me.FpSpread1_Sheet1.Cells.Get(25, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType105
        '
        NumberCellType105.DecimalPlaces = 0
        NumberCellType105.MaximumValue = 99999999999999.0R
        NumberCellType105.MinimumValue = -99999999999999.0R
        NumberCellType105.Separator = ","
        NumberCellType105.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(25, 5).CellType = NumberCellType105
        Me.FpSpread1_Sheet1.Cells.Get(25, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType106
        '
        NumberCellType106.DecimalPlaces = 2
        NumberCellType106.MaximumValue = 99999999999999.0R
        NumberCellType106.MinimumValue = -99999999999999.0R
        NumberCellType106.Separator = ","
        NumberCellType106.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(25, 6).CellType = NumberCellType106
        Me.FpSpread1_Sheet1.Cells.Get(25, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType107
        '
        NumberCellType107.DecimalPlaces = 0
        NumberCellType107.MaximumValue = 99999999999999.0R
        NumberCellType107.MinimumValue = -99999999999999.0R
        NumberCellType107.Separator = ","
        NumberCellType107.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(25, 7).CellType = NumberCellType107
        Me.FpSpread1_Sheet1.Cells.Get(25, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(25, 7).Locked = True
        '
        'NumberCellType108
        '
        NumberCellType108.DecimalPlaces = 0
        NumberCellType108.MaximumValue = 99999999999999.0R
        NumberCellType108.MinimumValue = -99999999999999.0R
        NumberCellType108.Separator = ","
        NumberCellType108.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(25, 8).CellType = NumberCellType108
        Me.FpSpread1_Sheet1.Cells.Get(25, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(25, 8).Locked = True
        '
        'NumberCellType109
        '
        NumberCellType109.DecimalPlaces = 0
        NumberCellType109.MaximumValue = 99999999999999.0R
        NumberCellType109.MinimumValue = -99999999999999.0R
        NumberCellType109.Separator = ","
        NumberCellType109.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(25, 9).CellType = NumberCellType109
        Me.FpSpread1_Sheet1.Cells.Get(25, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(25, 9).Locked = True
        '
        'NumberCellType110
        '
        NumberCellType110.DecimalPlaces = 0
        NumberCellType110.MaximumValue = 99999999999999.0R
        NumberCellType110.MinimumValue = -99999999999999.0R
        NumberCellType110.Separator = ","
        NumberCellType110.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(25, 10).CellType = NumberCellType110
        Me.FpSpread1_Sheet1.Cells.Get(25, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(25, 10).Locked = True
        '
        'NumberCellType111
        '
        NumberCellType111.DecimalPlaces = 0
        NumberCellType111.MaximumValue = 99999999999999.0R
        NumberCellType111.MinimumValue = -99999999999999.0R
        NumberCellType111.Separator = ","
        NumberCellType111.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(25, 11).CellType = NumberCellType111
        Me.FpSpread1_Sheet1.Cells.Get(25, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(26, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType112
        '
        NumberCellType112.DecimalPlaces = 0
        NumberCellType112.MaximumValue = 99999999999999.0R
        NumberCellType112.MinimumValue = -99999999999999.0R
        NumberCellType112.Separator = ","
        NumberCellType112.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(26, 4).CellType = NumberCellType112
        Me.FpSpread1_Sheet1.Cells.Get(26, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType113
        '
        NumberCellType113.DecimalPlaces = 0
        NumberCellType113.MaximumValue = 99999999999999.0R
        NumberCellType113.MinimumValue = -99999999999999.0R
        NumberCellType113.Separator = ","
        NumberCellType113.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(26, 5).CellType = NumberCellType113
        Me.FpSpread1_Sheet1.Cells.Get(26, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType114
        '
        NumberCellType114.DecimalPlaces = 2
        NumberCellType114.MaximumValue = 99999999999999.0R
        NumberCellType114.MinimumValue = -99999999999999.0R
        NumberCellType114.Separator = ","
        NumberCellType114.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(26, 6).CellType = NumberCellType114
        Me.FpSpread1_Sheet1.Cells.Get(26, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType115
        '
        NumberCellType115.DecimalPlaces = 0
        NumberCellType115.MaximumValue = 99999999999999.0R
        NumberCellType115.MinimumValue = -99999999999999.0R
        NumberCellType115.Separator = ","
        NumberCellType115.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(26, 7).CellType = NumberCellType115
        Me.FpSpread1_Sheet1.Cells.Get(26, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(26, 7).Locked = True
        '
        'NumberCellType116
        '
        NumberCellType116.DecimalPlaces = 0
        NumberCellType116.MaximumValue = 99999999999999.0R
        NumberCellType116.MinimumValue = -99999999999999.0R
        NumberCellType116.Separator = ","
        NumberCellType116.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(26, 8).CellType = NumberCellType116
        Me.FpSpread1_Sheet1.Cells.Get(26, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(26, 8).Locked = True
        '
        'NumberCellType117
        '
        NumberCellType117.DecimalPlaces = 0
        NumberCellType117.MaximumValue = 99999999999999.0R
        NumberCellType117.MinimumValue = -99999999999999.0R
        NumberCellType117.Separator = ","
        NumberCellType117.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(26, 9).CellType = NumberCellType117
        Me.FpSpread1_Sheet1.Cells.Get(26, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(26, 9).Locked = True
        '
        'NumberCellType118
        '
        NumberCellType118.DecimalPlaces = 0
        NumberCellType118.MaximumValue = 99999999999999.0R
        NumberCellType118.MinimumValue = -99999999999999.0R
        NumberCellType118.Separator = ","
        NumberCellType118.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(26, 10).CellType = NumberCellType118
        Me.FpSpread1_Sheet1.Cells.Get(26, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(26, 10).Locked = True
        '
        'NumberCellType119
        '
        NumberCellType119.DecimalPlaces = 0
        NumberCellType119.MaximumValue = 99999999999999.0R
        NumberCellType119.MinimumValue = -99999999999999.0R
        NumberCellType119.Separator = ","
        NumberCellType119.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(26, 11).CellType = NumberCellType119
        Me.FpSpread1_Sheet1.Cells.Get(26, 11).Locked = True
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Cells.Get(27, 3).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType120
        '
        NumberCellType120.DecimalPlaces = 0
        NumberCellType120.MaximumValue = 99999999999999.0R
        NumberCellType120.MinimumValue = -99999999999999.0R
        NumberCellType120.Separator = ","
        NumberCellType120.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(27, 4).CellType = NumberCellType120
        Me.FpSpread1_Sheet1.Cells.Get(27, 4).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType121
        '
        NumberCellType121.DecimalPlaces = 0
        NumberCellType121.MaximumValue = 99999999999999.0R
        NumberCellType121.MinimumValue = -99999999999999.0R
        NumberCellType121.Separator = ","
        NumberCellType121.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(27, 5).CellType = NumberCellType121
        Me.FpSpread1_Sheet1.Cells.Get(27, 5).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType122
        '
        NumberCellType122.DecimalPlaces = 2
        NumberCellType122.MaximumValue = 99999999999999.0R
        NumberCellType122.MinimumValue = -99999999999999.0R
        NumberCellType122.Separator = ","
        NumberCellType122.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(27, 6).CellType = NumberCellType122
        Me.FpSpread1_Sheet1.Cells.Get(27, 6).ForeColor = System.Drawing.Color.Red
        '
        'NumberCellType123
        '
        NumberCellType123.DecimalPlaces = 0
        NumberCellType123.MaximumValue = 99999999999999.0R
        NumberCellType123.MinimumValue = -99999999999999.0R
        NumberCellType123.Separator = ","
        NumberCellType123.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(27, 7).CellType = NumberCellType123
        Me.FpSpread1_Sheet1.Cells.Get(27, 7).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(27, 7).Locked = True
        '
        'NumberCellType124
        '
        NumberCellType124.DecimalPlaces = 0
        NumberCellType124.MaximumValue = 99999999999999.0R
        NumberCellType124.MinimumValue = -99999999999999.0R
        NumberCellType124.Separator = ","
        NumberCellType124.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(27, 8).CellType = NumberCellType124
        Me.FpSpread1_Sheet1.Cells.Get(27, 8).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(27, 8).Locked = True
        '
        'NumberCellType125
        '
        NumberCellType125.DecimalPlaces = 0
        NumberCellType125.MaximumValue = 99999999999999.0R
        NumberCellType125.MinimumValue = -99999999999999.0R
        NumberCellType125.Separator = ","
        NumberCellType125.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(27, 9).CellType = NumberCellType125
        Me.FpSpread1_Sheet1.Cells.Get(27, 9).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(27, 9).Locked = True
        '
        'NumberCellType126
        '
        NumberCellType126.DecimalPlaces = 0
        NumberCellType126.MaximumValue = 99999999999999.0R
        NumberCellType126.MinimumValue = -99999999999999.0R
        NumberCellType126.Separator = ","
        NumberCellType126.ShowSeparator = True
        Me.FpSpread1_Sheet1.Cells.Get(27, 10).CellType = NumberCellType126
        Me.FpSpread1_Sheet1.Cells.Get(27, 10).ForeColor = System.Drawing.Color.Blue
        Me.FpSpread1_Sheet1.Cells.Get(27, 10).Locked = True
    End Sub
End Class
