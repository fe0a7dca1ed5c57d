' Draws charts that compare five projectile types into a bitmap shown in pbGraph. There is a range
' bar chart, a damage bar chart per target size, and a damage-versus-velocity line chart. Every
' selector and check box handler calls DrawGraph. DrawGraph goes through DrawSelectedGraph, which
' enables only the inputs the chart chosen in cDisplay reads and then calls DrawRange, DrawDamage
' or DrawVelocity. Each drawing method pairs a Z-prefixed calculation, which applies only a few
' bonus boxes, with the full calculation that applies them all. It draws the first pale and the
' second more opaque. The calculations read the controls directly, so each chart reflects the
' selections at the moment it is drawn.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Type codes passed to CalcRange, ZCalcRange, CalcDamage and ZCalcDamage, whose Select Case
    ''' blocks pick base figures by these values. A new type needs a case in all four functions and
    ''' its own bars or lines in each drawing method.
    ''' </summary>
    Const rocket As Integer = 1
    Const standard As Integer = 2
    Const heavy As Integer = 3
    Const cruise As Integer = 4
    Const torpedo As Integer = 5

    ''' <summary>
    ''' Bitmap being built by the latest DrawRange, DrawDamage or DrawVelocity call. Each call
    ''' replaces it with a new bitmap and, when drawing succeeds, hands it to pbGraph, which holds
    ''' it until the next successful chart disposes it.
    ''' </summary>
    Dim bmap As Bitmap

    ''' <summary>
    ''' Puts every selector at its first entry. Index 0 fails the &gt; 0 tests in the calculation
    ''' functions, so every bonus starts off, and cDisplay index 0 selects the range chart. Each
    ''' assignment that changes an index raises that box's SelectedIndexChanged handler, so these
    ''' resets can redraw the chart several times.
    ''' </summary>
    Private Sub InitCombo()
        cDisplay.SelectedIndex = 0
        cRock.SelectedIndex = 0
        cRockS.SelectedIndex = 0
        cStan.SelectedIndex = 0
        cStanS.SelectedIndex = 0
        cHeav.SelectedIndex = 0
        cHeavS.SelectedIndex = 0
        cCrui.SelectedIndex = 0
        cCruiS.SelectedIndex = 0
        cTorp.SelectedIndex = 0
        cTorpS.SelectedIndex = 0
        cMLO.SelectedIndex = 0
        cRL.SelectedIndex = 0
        cMB.SelectedIndex = 0
        cMP.SelectedIndex = 0
        cTNP.SelectedIndex = 0
        cGMP.SelectedIndex = 0
        cWU.SelectedIndex = 0
        cBDmg.SelectedIndex = 0
        cBROF.SelectedIndex = 0
        cBVel.SelectedIndex = 0
        cBFli.SelectedIndex = 0
        cVel.SelectedIndex = 0
        cClass.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Draws the range bar chart. For each of the five types it draws a pair of bars: the
    ''' ZCalcRange result pale on the left and the CalcRange result opaque on the right. Both stand
    ''' on a baseline 40 pixels above the bottom, with the value printed over each bar.
    ''' </summary>
    Private Sub DrawRange()
        Try
            Dim iDivs As Integer
            Dim cBrush As SolidBrush
            Dim cBrushes(,) As SolidBrush
            Dim cWhiteBrush As SolidBrush
            Dim iWi As Integer
            Dim iMr As Integer
            Dim iChunk As Integer
            Dim iBarWidth As Integer
            Dim fFontS As Font
            Dim fFontB As Font
            Dim gGraph As Graphics
            Dim iLeftAlign As Integer
            Dim iFontStringFormatLeft As StringFormat
            Dim iFontStringFormatCenter As StringFormat
            ' One vertical pixel stands for 500 range units. A rocket's base range of 2 * 2250 =
            ' 4500 therefore draws a bar 9 pixels tall, and the axis labels use the same scale.
            iChunk = 500
            iBarWidth = 35
            bmap = New Bitmap(pbGraph.Width, pbGraph.Width, Imaging.PixelFormat.Format24bppRgb)
            gGraph = Graphics.FromImage(bmap)
            gGraph.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            gGraph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            Dim cBlackPen As New Pen(Color.FromArgb(0, 0, 0))
            cBrush = New SolidBrush(Color.FromArgb(0, 0, 0))
            cWhiteBrush = New SolidBrush(Color.FromArgb(255, 255, 255))
            Dim cGridPen(8) As Pen
            ' Grid pens get alpha 32 * index, from fully transparent at 0 to 224 at 7. Only index
            ' 2, alpha 64, is used for grid lines.
            For iWi = 0 To 7
                cGridPen(iWi) = New Pen(Color.FromArgb((32 * iWi), 0, 0, 0))
            Next
            Dim iRed As Integer
            Dim iGreen As Integer
            Dim iBlue As Integer
            Dim cBrushPens(14, 2) As Pen
            ReDim cBrushes(14, 2)
            ' Builds a palette by stepping 23 degrees per index around a circle, with red, green
            ' and blue a quarter turn apart and each 128 plus or minus 64. Index 0 gives red 64,
            ' green 128, blue 192. Column 0 has alpha 200 for full results and column 1 alpha 100
            ' for Z results. Only the even indexes 0 to 8 are used, one per type, in the order
            ' rocket, standard, heavy, cruise, torpedo.
            For iWi = 0 To 14
                iRed = 128.0# + Math.Sin((-90 + (iWi * 23)) * 0.017453292519943295) * 64.0#
                iGreen = 128.0# + Math.Sin((0 + (iWi * 23)) * 0.017453292519943295) * 64.0#
                iBlue = 128.0# + Math.Sin((90 + (iWi * 23)) * 0.017453292519943295) * 64.0#
                cBrushPens(iWi, 0) = New Pen(Color.FromArgb(200, iRed, iGreen, iBlue))
                cBrushPens(iWi, 1) = New Pen(Color.FromArgb(100, iRed, iGreen, iBlue))
                cBrushes(iWi, 0) = New SolidBrush(Color.FromArgb(200, iRed, iGreen, iBlue))
                cBrushes(iWi, 1) = New SolidBrush(Color.FromArgb(100, iRed, iGreen, iBlue))
            Next
            fFontS = New Font("Lucinda Console", 7.0F)
            iFontStringFormatLeft = New StringFormat()
            iFontStringFormatLeft.LineAlignment = StringAlignment.Center
            iFontStringFormatLeft.Alignment = StringAlignment.Near
            fFontB = New Font("Lucinda Console", 7.0F)
            iFontStringFormatCenter = New StringFormat()
            iFontStringFormatCenter.LineAlignment = StringAlignment.Center
            iFontStringFormatCenter.Alignment = StringAlignment.Center
            gGraph.FillRectangle(cWhiteBrush, New Rectangle(-1, -1, pbGraph.Width + 1, pbGraph.Height + 1))
            For iWi = 0 To 18
                gGraph.DrawString(CStr(iWi * 20 * iChunk), fFontS, cBrush, 2.0F, (pbGraph.Height - (40 + iWi * 20)), iFontStringFormatLeft)
                gGraph.DrawLine(cGridPen(2), 35, pbGraph.Height - (40 + iWi * 20), pbGraph.Width - 10, pbGraph.Height - (40 + iWi * 20))
            Next
            ' Bars start at x = 50, right of the axis at x = 40. Each group is two 35-pixel bars
            ' side by side followed by a 10-pixel gap, so groups start at 50, 130, 210, 290 and
            ' 370. The type name is centred at iLeftAlign + 35, the line between the pair.
            iLeftAlign = 50
            gGraph.DrawString("Rockets", fFontB, cBrush, iLeftAlign + iBarWidth, (pbGraph.Height - 30), iFontStringFormatCenter)
            iMr = ZCalcRange(rocket)
            ' The Double quotient is rounded to Integer on assignment with halves going to even,
            ' so 4750 / 500 = 9.5 gives a 10-pixel bar. The value label is centred on the bar, 5
            ' pixels above its top.
            iDivs = iMr / iChunk
            gGraph.DrawString(iMr, fFontB, cBrush, iLeftAlign + iBarWidth / 2.0#, pbGraph.Height - 40 - (iDivs + 5), iFontStringFormatCenter)
            gGraph.FillRectangle(cBrushes(0, 1), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            iLeftAlign = iLeftAlign + iBarWidth
            ' Full range with every range bonus. Since the base tables match, the height
            ' difference from the pale bar is exactly the effect of cMB and cMP.
            iMr = CalcRange(rocket)
            iDivs = iMr / iChunk
            gGraph.DrawString(iMr, fFontB, cBrush, iLeftAlign + iBarWidth / 2.0#, pbGraph.Height - 40 - (iDivs + 5), iFontStringFormatCenter)
            gGraph.FillRectangle(cBrushes(0, 0), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            iLeftAlign = iLeftAlign + iBarWidth + 10
            gGraph.DrawString("Standard", fFontB, cBrush, iLeftAlign + iBarWidth, (pbGraph.Height - 30), iFontStringFormatCenter)
            iMr = ZCalcRange(standard)
            iDivs = iMr / iChunk
            gGraph.DrawString(iMr, fFontB, cBrush, iLeftAlign + iBarWidth / 2.0#, pbGraph.Height - 40 - (iDivs + 5), iFontStringFormatCenter)
            gGraph.FillRectangle(cBrushes(2, 1), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            iLeftAlign = iLeftAlign + iBarWidth
            iMr = CalcRange(standard)
            iDivs = iMr / iChunk
            gGraph.DrawString(iMr, fFontB, cBrush, iLeftAlign + iBarWidth / 2.0#, pbGraph.Height - 40 - (iDivs + 5), iFontStringFormatCenter)
            gGraph.FillRectangle(cBrushes(2, 0), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            iLeftAlign = iLeftAlign + iBarWidth + 10
            gGraph.DrawString("Heavy", fFontB, cBrush, iLeftAlign + iBarWidth, (pbGraph.Height - 30), iFontStringFormatCenter)
            iMr = ZCalcRange(heavy)
            iDivs = iMr / iChunk
            gGraph.DrawString(iMr, fFontB, cBrush, iLeftAlign + iBarWidth / 2.0#, pbGraph.Height - 40 - (iDivs + 5), iFontStringFormatCenter)
            gGraph.FillRectangle(cBrushes(4, 1), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            iLeftAlign = iLeftAlign + iBarWidth
            iMr = CalcRange(heavy)
            iDivs = iMr / iChunk
            gGraph.DrawString(iMr, fFontB, cBrush, iLeftAlign + iBarWidth / 2.0#, pbGraph.Height - 40 - (iDivs + 5), iFontStringFormatCenter)
            gGraph.FillRectangle(cBrushes(4, 0), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            iLeftAlign = iLeftAlign + iBarWidth + 10
            gGraph.DrawString("Cruise", fFontB, cBrush, iLeftAlign + iBarWidth, (pbGraph.Height - 30), iFontStringFormatCenter)
            iMr = ZCalcRange(cruise)
            iDivs = iMr / iChunk
            gGraph.DrawString(iMr, fFontB, cBrush, iLeftAlign + iBarWidth / 2.0#, pbGraph.Height - 40 - (iDivs + 5), iFontStringFormatCenter)
            gGraph.FillRectangle(cBrushes(6, 1), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            iLeftAlign = iLeftAlign + iBarWidth
            iMr = CalcRange(cruise)
            iDivs = iMr / iChunk
            gGraph.DrawString(iMr, fFontB, cBrush, iLeftAlign + iBarWidth / 2.0#, pbGraph.Height - 40 - (iDivs + 5), iFontStringFormatCenter)
            gGraph.FillRectangle(cBrushes(6, 0), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            iLeftAlign = iLeftAlign + iBarWidth + 10
            gGraph.DrawString("Torpedo", fFontB, cBrush, iLeftAlign + iBarWidth, (pbGraph.Height - 30), iFontStringFormatCenter)
            iMr = ZCalcRange(torpedo)
            iDivs = iMr / iChunk
            gGraph.DrawString(iMr, fFontB, cBrush, iLeftAlign + iBarWidth / 2.0#, pbGraph.Height - 40 - (iDivs + 5), iFontStringFormatCenter)
            gGraph.FillRectangle(cBrushes(8, 1), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            iLeftAlign = iLeftAlign + iBarWidth
            iMr = CalcRange(torpedo)
            iDivs = iMr / iChunk
            gGraph.DrawString(iMr, fFontB, cBrush, iLeftAlign + iBarWidth / 2.0#, pbGraph.Height - 40 - (iDivs + 5), iFontStringFormatCenter)
            gGraph.FillRectangle(cBrushes(8, 0), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
            ' Axes are drawn after the bars and grid so nothing covers them: the vertical one at x
            ' = 40 and the horizontal one along the baseline.
            gGraph.DrawLine(cBlackPen, 40, 10, 40, pbGraph.Height - 40)
            gGraph.DrawLine(cBlackPen, 40, pbGraph.Height - 40, pbGraph.Width - 10, pbGraph.Height - 40)
            ' The image is assigned only after all drawing has finished, so a failure leaves the
            ' previous chart in place and the Catch shows its message. The replaced chart is disposed.
            gGraph.Dispose()
            If pbGraph.Image IsNot Nothing Then pbGraph.Image.Dispose()
            pbGraph.Image = bmap
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the damage bar chart at the target velocity chosen in cVel. There are eight target
    ''' size groups, each with ten 5-pixel bars: the Z and full damage of each of the five types
    ''' against that size.
    ''' </summary>
    Private Sub DrawDamage()
        Try
            Dim iDivs As Integer
            Dim cBrush As SolidBrush
            Dim cBrushes(,) As SolidBrush
            Dim cWhiteBrush As SolidBrush
            Dim iWi As Integer
            Dim iMr As Integer
            Dim iChunk As Integer
            Dim iBarWidth As Integer
            Dim fFontS As Font
            Dim fFontB As Font
            Dim gGraph As Graphics
            Dim iLeftAlign As Integer
            Dim iFontStringFormatLeft As StringFormat
            Dim iFontStringFormatCenter As StringFormat
            Dim iFontStringFormatCenterBot As StringFormat
            Dim fFontT As Font
            Dim iTargetSize As Integer
            Dim vTargetVel
            Dim sDesc As String
            ' One vertical pixel stands for 2 damage points, so a damage of 75 gives 37.5, which
            ' rounds to a 38-pixel bar.
            iChunk = 2
            iBarWidth = 5
            bmap = New Bitmap(pbGraph.Width, pbGraph.Width, Imaging.PixelFormat.Format24bppRgb)
            gGraph = Graphics.FromImage(bmap)
            gGraph.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            gGraph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            Dim cBlackPen As New Pen(Color.FromArgb(0, 0, 0))
            cBrush = New SolidBrush(Color.FromArgb(0, 0, 0))
            cWhiteBrush = New SolidBrush(Color.FromArgb(255, 255, 255))
            Dim cGridPen(8) As Pen
            For iWi = 0 To 7
                cGridPen(iWi) = New Pen(Color.FromArgb((32 * iWi), 0, 0, 0))
            Next
            Dim iRed As Integer
            Dim iGreen As Integer
            Dim iBlue As Integer
            Dim cBrushPens(14, 2) As Pen
            ReDim cBrushes(14, 2)
            For iWi = 0 To 14
                iRed = 128.0# + Math.Sin((-90 + (iWi * 23)) * 0.017453292519943295) * 64.0#
                iGreen = 128.0# + Math.Sin((0 + (iWi * 23)) * 0.017453292519943295) * 64.0#
                iBlue = 128.0# + Math.Sin((90 + (iWi * 23)) * 0.017453292519943295) * 64.0#
                cBrushPens(iWi, 0) = New Pen(Color.FromArgb(200, iRed, iGreen, iBlue))
                cBrushPens(iWi, 1) = New Pen(Color.FromArgb(100, iRed, iGreen, iBlue))
                cBrushes(iWi, 0) = New SolidBrush(Color.FromArgb(200, iRed, iGreen, iBlue))
                cBrushes(iWi, 1) = New SolidBrush(Color.FromArgb(100, iRed, iGreen, iBlue))
            Next
            fFontS = New Font("Lucinda Console", 7.0F)
            iFontStringFormatLeft = New StringFormat()
            iFontStringFormatLeft.LineAlignment = StringAlignment.Center
            iFontStringFormatLeft.Alignment = StringAlignment.Near
            fFontB = New Font("Lucinda Console", 7.0F)
            iFontStringFormatCenter = New StringFormat()
            iFontStringFormatCenter.LineAlignment = StringAlignment.Center
            iFontStringFormatCenter.Alignment = StringAlignment.Center
            fFontT = New Font("Lucinda Console", 6.0F)
            iFontStringFormatCenterBot = New StringFormat()
            iFontStringFormatCenterBot.LineAlignment = StringAlignment.Near
            iFontStringFormatCenterBot.Alignment = StringAlignment.Center
            gGraph.FillRectangle(cWhiteBrush, New Rectangle(-1, -1, pbGraph.Width + 1, pbGraph.Height + 1))
            ' Same grid as in DrawRange, but with iChunk 2 the labels read 0, 40, ... 720.
            For iWi = 0 To 18
                gGraph.DrawString(CStr(iWi * 20 * iChunk), fFontS, cBrush, 2.0F, (pbGraph.Height - (40 + iWi * 20)), iFontStringFormatLeft)
                gGraph.DrawLine(cGridPen(2), 35, pbGraph.Height - (40 + iWi * 20), pbGraph.Width - 10, pbGraph.Height - (40 + iWi * 20))
            Next
            ' cVel's index picks the velocity in steps of 100, so index 3 means 300. It is held as
            ' Object and converted to Integer when passed to the damage functions.
            vTargetVel = cVel.SelectedIndex * 100
            iTargetSize = 100
            sDesc = ""
            iLeftAlign = 50
            ' Each pass sets a base target size and caption, then draws one group. Bars sit 5
            ' pixels apart and the group ends with an extra 5, so groups are 55 pixels apart,
            ' starting at x = 50, 105, 160, ... 435. The size label is centred at iLeftAlign + 25,
            ' the middle of the ten bars.
            For iWi = 0 To 7
                Select Case iWi
                    Case 0
                        iTargetSize = 25
                        sDesc = "Capsule" & vbLf & vbCr & "Shuttle"
                    Case 1
                        iTargetSize = 50
                        sDesc = "Frigate" & vbLf & vbCr & "M. Barge"
                    Case 2
                        iTargetSize = 75
                        sDesc = "Destroyer"
                    Case 3
                        iTargetSize = 125
                        sDesc = "S. Indy"
                    Case 4
                        iTargetSize = 150
                        sDesc = "Cruiser"
                    Case 5
                        iTargetSize = 250
                        sDesc = "L. Indy"
                    Case 6
                        iTargetSize = 300
                        sDesc = "BattleCruiser"
                    Case 7
                        iTargetSize = 450
                        sDesc = "Battleship"
                End Select
                ' The multipliers act on this pass's base size and are rounded to Integer. So 25
                ' with cTP alone becomes 31.25, stored as 31, and with both boxes 25 * 5 * 1.25 =
                ' 156.25, stored as 156.
                If cMWD.Checked Then iTargetSize = iTargetSize * 5
                If cTP.Checked Then iTargetSize = iTargetSize * 1.25
                ' The size with an "m" sits just below the baseline, with the caption under it in
                ' the 6-point font.
                gGraph.DrawString(iTargetSize & "m", fFontB, cBrush, iLeftAlign + iBarWidth * 5, pbGraph.Height - 32, iFontStringFormatCenter)
                gGraph.DrawString(sDesc, fFontT, cBrush, iLeftAlign + iBarWidth * 5, pbGraph.Height - 26, iFontStringFormatCenterBot)


                ' Each type contributes a pale ZCalcDamage bar, then the opaque CalcDamage bar 5
                ' pixels to its right. Only the opaque bar gets a value label. That label is
                ' centred horizontally on the bar's left edge, with its top 8 pixels above the
                ' bar.
                iMr = ZCalcDamage(rocket, iTargetSize, vTargetVel)
                iDivs = iMr / iChunk
                gGraph.FillRectangle(cBrushes(0, 1), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                iLeftAlign = iLeftAlign + iBarWidth
                iMr = CalcDamage(rocket, iTargetSize, vTargetVel)
                iDivs = iMr / iChunk
                gGraph.DrawString(iMr, fFontT, cBrush, iLeftAlign, pbGraph.Height - 40 - (iDivs + 8), iFontStringFormatCenterBot)
                gGraph.FillRectangle(cBrushes(0, 0), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))

                iLeftAlign = iLeftAlign + iBarWidth
                iMr = ZCalcDamage(standard, iTargetSize, vTargetVel)
                iDivs = iMr / iChunk
                gGraph.FillRectangle(cBrushes(2, 1), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                iLeftAlign = iLeftAlign + iBarWidth
                iMr = CalcDamage(standard, iTargetSize, vTargetVel)
                iDivs = iMr / iChunk
                gGraph.DrawString(iMr, fFontT, cBrush, iLeftAlign, pbGraph.Height - 40 - (iDivs + 8), iFontStringFormatCenterBot)
                gGraph.FillRectangle(cBrushes(2, 0), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))

                iLeftAlign = iLeftAlign + iBarWidth
                iMr = ZCalcDamage(heavy, iTargetSize, vTargetVel)
                iDivs = iMr / iChunk
                gGraph.FillRectangle(cBrushes(4, 1), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                iLeftAlign = iLeftAlign + iBarWidth
                iMr = CalcDamage(heavy, iTargetSize, vTargetVel)
                iDivs = iMr / iChunk
                gGraph.DrawString(iMr, fFontT, cBrush, iLeftAlign, pbGraph.Height - 40 - (iDivs + 8), iFontStringFormatCenterBot)
                gGraph.FillRectangle(cBrushes(4, 0), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))

                iLeftAlign = iLeftAlign + iBarWidth
                iMr = ZCalcDamage(cruise, iTargetSize, vTargetVel)
                iDivs = iMr / iChunk
                gGraph.FillRectangle(cBrushes(6, 1), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                iLeftAlign = iLeftAlign + iBarWidth
                iMr = CalcDamage(cruise, iTargetSize, vTargetVel)
                iDivs = iMr / iChunk
                gGraph.DrawString(iMr, fFontT, cBrush, iLeftAlign, pbGraph.Height - 40 - (iDivs + 8), iFontStringFormatCenterBot)
                gGraph.FillRectangle(cBrushes(6, 0), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))

                iLeftAlign = iLeftAlign + iBarWidth
                iMr = ZCalcDamage(torpedo, iTargetSize, vTargetVel)
                iDivs = iMr / iChunk
                gGraph.FillRectangle(cBrushes(8, 1), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                iLeftAlign = iLeftAlign + iBarWidth
                iMr = CalcDamage(torpedo, iTargetSize, vTargetVel)
                iDivs = iMr / iChunk
                gGraph.DrawString(iMr, fFontT, cBrush, iLeftAlign, pbGraph.Height - 40 - (iDivs + 8), iFontStringFormatCenterBot)
                gGraph.FillRectangle(cBrushes(8, 0), New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                gGraph.DrawRectangle(cBlackPen, New Rectangle(iLeftAlign, pbGraph.Height - 40 - iDivs, iBarWidth, iDivs))
                ' The extra 5 pixels after the last torpedo bar separate this size group from the
                ' next.
                iLeftAlign = iLeftAlign + iBarWidth + 5
            Next
            gGraph.DrawLine(cBlackPen, 40, 10, 40, pbGraph.Height - 40)
            gGraph.DrawLine(cBlackPen, 40, pbGraph.Height - 40, pbGraph.Width - 10, pbGraph.Height - 40)
            ' Same hand-over as in DrawRange: the old image is disposed only after this one is
            ' complete.
            gGraph.Dispose()
            If pbGraph.Image IsNot Nothing Then pbGraph.Image.Dispose()
            pbGraph.Image = bmap
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Draws damage against target velocity as a line chart for one target size chosen in cClass.
    ''' It draws ten lines, the Z and full results for each of the five types, built from short
    ''' segments between samples 20 velocity units apart.
    ''' </summary>
    Private Sub DrawVelocity()
        Dim iDivs As Integer
        Dim cBrush As SolidBrush
        Dim cBrushes(,) As SolidBrush
        Dim cWhiteBrush As SolidBrush
        Dim iWi As Integer
        Dim iMr As Integer
        Dim iMrNext As Integer
        Dim iChunk As Integer
        Dim iBarWidth As Integer
        Dim fFontS As Font
        Dim fFontB As Font
        Dim fFontT As Font
        Dim gGraph As Graphics
        Dim iFontStringFormatLeft As StringFormat
        Dim iFontStringFormatCenter As StringFormat
        Dim iFontStringFormatCenterBot As StringFormat
        Dim iTargetSize As Integer
        Dim iLeftPad As Integer
        Dim iDivsNext As Integer
        Dim iRed As Integer
        Dim iGreen As Integer
        Dim iBlue As Integer
        Try
            Dim iVelo
            ' Vertical scale as in DrawDamage: 2 damage points per pixel above the baseline at
            ' Height - 40.
            iChunk = 2
            iBarWidth = 5
            bmap = New Bitmap(pbGraph.Width, pbGraph.Width, Imaging.PixelFormat.Format24bppRgb)
            gGraph = Graphics.FromImage(bmap)
            gGraph.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            gGraph.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            Dim cBlackPen As New Pen(Color.FromArgb(0, 0, 0))
            cBrush = New SolidBrush(Color.FromArgb(0, 0, 0))
            cWhiteBrush = New SolidBrush(Color.FromArgb(255, 255, 255))
            Dim cGridPen(8) As Pen
            For iWi = 0 To 7
                cGridPen(iWi) = New Pen(Color.FromArgb((32 * iWi), 0, 0, 0))
            Next
            Dim cBrushPens(14, 2) As Pen
            ReDim cBrushes(14, 2)
            For iWi = 0 To 14
                iRed = 128.0# + Math.Sin((-90 + (iWi * 23)) * 0.017453292519943295) * 64.0#
                iGreen = 128.0# + Math.Sin((0 + (iWi * 23)) * 0.017453292519943295) * 64.0#
                iBlue = 128.0# + Math.Sin((90 + (iWi * 23)) * 0.017453292519943295) * 64.0#
                cBrushPens(iWi, 0) = New Pen(Color.FromArgb(200, iRed, iGreen, iBlue))
                cBrushPens(iWi, 1) = New Pen(Color.FromArgb(100, iRed, iGreen, iBlue))
                cBrushes(iWi, 0) = New SolidBrush(Color.FromArgb(200, iRed, iGreen, iBlue))
                cBrushes(iWi, 1) = New SolidBrush(Color.FromArgb(100, iRed, iGreen, iBlue))
            Next
            fFontS = New Font("Lucinda Console", 7.0F)
            iFontStringFormatLeft = New StringFormat()
            iFontStringFormatLeft.LineAlignment = StringAlignment.Center
            iFontStringFormatLeft.Alignment = StringAlignment.Near
            fFontB = New Font("Lucinda Console", 7.0F)
            iFontStringFormatCenter = New StringFormat()
            iFontStringFormatCenter.LineAlignment = StringAlignment.Center
            iFontStringFormatCenter.Alignment = StringAlignment.Center
            fFontT = New Font("Lucinda Console", 6.0F)
            iFontStringFormatCenterBot = New StringFormat()
            iFontStringFormatCenterBot.LineAlignment = StringAlignment.Near
            iFontStringFormatCenterBot.Alignment = StringAlignment.Center
            gGraph.FillRectangle(cWhiteBrush, New Rectangle(-1, -1, pbGraph.Width + 1, pbGraph.Height + 1))
            For iWi = 0 To 18
                gGraph.DrawString(CStr(iWi * 20 * iChunk), fFontS, cBrush, 2.0F, (pbGraph.Height - (40 + iWi * 20)), iFontStringFormatLeft)
                gGraph.DrawLine(cGridPen(2), 35, pbGraph.Height - (40 + iWi * 20), pbGraph.Width - 10, pbGraph.Height - (40 + iWi * 20))
            Next

            iVelo = 0
            ' Target size for each cClass entry. An index outside 0 to 9 leaves iTargetSize at 0,
            ' which makes TSig / dBDAM zero and so every plotted damage 0.
            Select Case cClass.SelectedIndex
                Case 0
                    iTargetSize = 25
                Case 1
                    iTargetSize = 25
                Case 2
                    iTargetSize = 42
                Case 3
                    iTargetSize = 35
                Case 4
                    iTargetSize = 90
                Case 5
                    iTargetSize = 125
                Case 6
                    iTargetSize = 150
                Case 7
                    iTargetSize = 250
                Case 8
                    iTargetSize = 290
                Case 9
                    iTargetSize = 460
            End Select
            ' Same multipliers and Integer rounding as the damage chart, applied once because the
            ' size is fixed for the whole chart.
            If cMWD.Checked Then iTargetSize = iTargetSize * 5
            If cTP.Checked Then iTargetSize = iTargetSize * 1.25

            iLeftPad = 40
            ' x = 40 + iWi and velocity = iWi * 10, so the horizontal axis reads 10 velocity units
            ' per pixel and ends at 4500 at x = 490.
            For iWi = 0 To 450 Step 2
                iVelo = iWi * 10
                ' Every 20 pixels, that is every 200 velocity units, a vertical grid line and its
                ' velocity label are drawn.
                If iWi Mod 20 = 0 Then
                    gGraph.DrawLine(cGridPen(2), iLeftPad + iWi, 10, iLeftPad + iWi, pbGraph.Height - 35)
                    gGraph.DrawString(iVelo, fFontT, cBrush, iLeftPad + iWi, pbGraph.Height - 32, iFontStringFormatCenterBot)
                End If

                ' Each segment joins the damage at this velocity to the damage 20 units higher,
                ' which is the next sample 2 pixels on, so segments meet end to end. The last one
                ' reaches velocity 4520 at x = 492.
                iMr = ZCalcDamage(rocket, iTargetSize, iVelo)
                iDivs = iMr / iChunk
                iMrNext = ZCalcDamage(rocket, iTargetSize, iVelo + 20)
                iDivsNext = iMrNext / iChunk
                ' Z lines use the pale pens in column 1 and full lines the opaque pens in column
                ' 0, with the same palette index per type as the bar charts.
                gGraph.DrawLine(cBrushPens(0, 1), iLeftPad + iWi, pbGraph.Height - 40 - iDivs, iLeftPad + iWi + 2, pbGraph.Height - 40 - iDivsNext)

                iMr = CalcDamage(rocket, iTargetSize, iVelo)
                iDivs = iMr / iChunk
                iMrNext = CalcDamage(rocket, iTargetSize, iVelo + 20)
                iDivsNext = iMrNext / iChunk
                gGraph.DrawLine(cBrushPens(0, 0), iLeftPad + iWi, pbGraph.Height - 40 - iDivs, iLeftPad + iWi + 2, pbGraph.Height - 40 - iDivsNext)

                iMr = ZCalcDamage(standard, iTargetSize, iVelo)
                iDivs = iMr / iChunk
                iMrNext = ZCalcDamage(standard, iTargetSize, iVelo + 20)
                iDivsNext = iMrNext / iChunk
                gGraph.DrawLine(cBrushPens(2, 1), iLeftPad + iWi, pbGraph.Height - 40 - iDivs, iLeftPad + iWi + 2, pbGraph.Height - 40 - iDivsNext)

                iMr = CalcDamage(standard, iTargetSize, iVelo)
                iDivs = iMr / iChunk
                iMrNext = CalcDamage(standard, iTargetSize, iVelo + 20)
                iDivsNext = iMrNext / iChunk
                gGraph.DrawLine(cBrushPens(2, 0), iLeftPad + iWi, pbGraph.Height - 40 - iDivs, iLeftPad + iWi + 2, pbGraph.Height - 40 - iDivsNext)

                iMr = ZCalcDamage(heavy, iTargetSize, iVelo)
                iDivs = iMr / iChunk
                iMrNext = ZCalcDamage(heavy, iTargetSize, iVelo + 20)
                iDivsNext = iMrNext / iChunk
                gGraph.DrawLine(cBrushPens(4, 1), iLeftPad + iWi, pbGraph.Height - 40 - iDivs, iLeftPad + iWi + 2, pbGraph.Height - 40 - iDivsNext)

                iMr = CalcDamage(heavy, iTargetSize, iVelo)
                iDivs = iMr / iChunk
                iMrNext = CalcDamage(heavy, iTargetSize, iVelo + 20)
                iDivsNext = iMrNext / iChunk
                gGraph.DrawLine(cBrushPens(4, 0), iLeftPad + iWi, pbGraph.Height - 40 - iDivs, iLeftPad + iWi + 2, pbGraph.Height - 40 - iDivsNext)

                iMr = ZCalcDamage(cruise, iTargetSize, iVelo)
                iDivs = iMr / iChunk
                iMrNext = ZCalcDamage(cruise, iTargetSize, iVelo + 20)
                iDivsNext = iMrNext / iChunk
                gGraph.DrawLine(cBrushPens(6, 1), iLeftPad + iWi, pbGraph.Height - 40 - iDivs, iLeftPad + iWi + 2, pbGraph.Height - 40 - iDivsNext)

                iMr = CalcDamage(cruise, iTargetSize, iVelo)
                iDivs = iMr / iChunk
                iMrNext = CalcDamage(cruise, iTargetSize, iVelo + 20)
                iDivsNext = iMrNext / iChunk
                gGraph.DrawLine(cBrushPens(6, 0), iLeftPad + iWi, pbGraph.Height - 40 - iDivs, iLeftPad + iWi + 2, pbGraph.Height - 40 - iDivsNext)

                iMr = ZCalcDamage(torpedo, iTargetSize, iVelo)
                iDivs = iMr / iChunk
                iMrNext = ZCalcDamage(torpedo, iTargetSize, iVelo + 20)
                iDivsNext = iMrNext / iChunk
                gGraph.DrawLine(cBrushPens(8, 1), iLeftPad + iWi, pbGraph.Height - 40 - iDivs, iLeftPad + iWi + 2, pbGraph.Height - 40 - iDivsNext)

                iMr = CalcDamage(torpedo, iTargetSize, iVelo)
                iDivs = iMr / iChunk
                iMrNext = CalcDamage(torpedo, iTargetSize, iVelo + 20)
                iDivsNext = iMrNext / iChunk
                gGraph.DrawLine(cBrushPens(8, 0), iLeftPad + iWi, pbGraph.Height - 40 - iDivs, iLeftPad + iWi + 2, pbGraph.Height - 40 - iDivsNext)
            Next

            gGraph.DrawLine(cBlackPen, 40, 10, 40, pbGraph.Height - 40)
            gGraph.DrawLine(cBlackPen, 40, pbGraph.Height - 40, pbGraph.Width - 10, pbGraph.Height - 40)
            gGraph.Dispose()
            If pbGraph.Image IsNot Nothing Then pbGraph.Image.Dispose()
            pbGraph.Image = bmap
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Redraw entry used by every input handler. The three drawing methods catch their own
    ''' exceptions, so this Try covers anything else raised while the chart is chosen.
    ''' </summary>
    Private Sub DrawGraph()
        Try
            ' DrawSelectedGraph runs on the UI thread, since it sets controls and draws text.
            DrawSelectedGraph()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the chart from cDisplay and enables exactly the inputs that chart's code reads.
    ''' Range uses cMB, cMP, cBFli and cBVel. Damage uses the per-type boxes, cTNP, cGMP, cWU,
    ''' cBDmg, cTP, cMWD and cVel. Velocity uses the same set as damage but with cClass instead of
    ''' cVel. An index outside 0 to 2 changes nothing and draws nothing.
    ''' </summary>
    Private Sub DrawSelectedGraph()

        Select Case cDisplay.SelectedIndex
            Case 0 ' Range
                cRock.Enabled = False
                cRockS.Enabled = False
                cStan.Enabled = False
                cStanS.Enabled = False
                cHeav.Enabled = False
                cHeavS.Enabled = False
                cCrui.Enabled = False
                cCruiS.Enabled = False
                cTorp.Enabled = False
                cTorpS.Enabled = False
                cMLO.Enabled = False
                cRL.Enabled = False
                cMB.Enabled = True
                cMP.Enabled = True
                cTNP.Enabled = False
                cGMP.Enabled = False
                cWU.Enabled = False
                cBROF.Enabled = False
                cBDmg.Enabled = False
                cBFli.Enabled = True
                cBVel.Enabled = True
                cTP.Enabled = False
                cMWD.Enabled = False
                cClass.Enabled = False
                cVel.Enabled = False
                DrawRange()
            Case 1 ' Damage
                cRock.Enabled = True
                cRockS.Enabled = False
                cStan.Enabled = True
                cStanS.Enabled = False
                cHeav.Enabled = True
                cHeavS.Enabled = False
                cCrui.Enabled = True
                cCruiS.Enabled = False
                cTorp.Enabled = True
                cTorpS.Enabled = False
                cMLO.Enabled = False
                cRL.Enabled = False
                cMB.Enabled = False
                cMP.Enabled = False
                cTNP.Enabled = True
                cGMP.Enabled = True
                cWU.Enabled = True
                cBROF.Enabled = False
                cBDmg.Enabled = True
                cBFli.Enabled = False
                cBVel.Enabled = False
                cTP.Enabled = True
                cMWD.Enabled = True
                cClass.Enabled = False
                cVel.Enabled = True
                DrawDamage()
            Case 2 ' Velocity
                cRock.Enabled = True
                cRockS.Enabled = False
                cStan.Enabled = True
                cStanS.Enabled = False
                cHeav.Enabled = True
                cHeavS.Enabled = False
                cCrui.Enabled = True
                cCruiS.Enabled = False
                cTorp.Enabled = True
                cTorpS.Enabled = False
                cMLO.Enabled = False
                cRL.Enabled = False
                cMB.Enabled = False
                cMP.Enabled = False
                cTNP.Enabled = True
                cGMP.Enabled = True
                cWU.Enabled = True
                cBROF.Enabled = False
                cBDmg.Enabled = True
                cBFli.Enabled = False
                cBVel.Enabled = False
                cTP.Enabled = True
                cMWD.Enabled = True
                cClass.Enabled = True
                cVel.Enabled = False
                DrawVelocity()
        End Select

    End Sub

    ''' <summary>
    ''' Range for a type is the base dBR * dBRM, then multiplied by cMB and cMP at 10% per index and
    ''' by cBVel and cBFli at 5% per index. Each product is rounded back to Integer as it is stored.
    ''' Example: rocket, 2 * 2250 = 4500; cMB at 5 gives 4500 * 1.5 = 6750, then cMP at 5 gives
    ''' 10125.
    ''' </summary>
    Private Function CalcRange(ByVal Type As Integer) As Integer
        Dim dBR, dBRM
        Select Case Type
            Case rocket
                dBRM = 2250
                dBR = 2
            Case standard
                dBRM = 3750
                dBR = 5
            Case heavy
                dBRM = 3750
                dBR = 10
            Case cruise
                dBRM = 3750
                dBR = 20
            Case torpedo
                dBRM = 1250
                dBR = 30
        End Select
        Dim iBonusRR As Integer
        iBonusRR = dBR * dBRM

        ' Index 0 means no bonus, and -1 (nothing selected) also fails the test, so an empty box
        ' never shrinks the range.
        If cMB.SelectedIndex > 0 Then
            iBonusRR = iBonusRR * (1 + 0.1 * cMB.SelectedIndex)
        End If
        If cMP.SelectedIndex > 0 Then
            iBonusRR = iBonusRR * (1 + 0.1 * cMP.SelectedIndex)
        End If
        If cBVel.SelectedIndex > 0 Then
            iBonusRR = iBonusRR * (1 + 0.05 * cBVel.SelectedIndex)
        End If
        If cBFli.SelectedIndex > 0 Then
            iBonusRR = iBonusRR * (1 + 0.05 * cBFli.SelectedIndex)
        End If
        Return iBonusRR
    End Function

    ''' <summary>
    ''' Same base figures as CalcRange but applies only cBVel and cBFli, giving the pale comparison
    ''' bar.
    ''' </summary>
    Private Function ZCalcRange(ByVal Type As Integer) As Integer
        Dim dBR, dBRM
        Select Case Type
            Case rocket
                dBRM = 2250
                dBR = 2
            Case standard
                dBRM = 3750
                dBR = 5
            Case heavy
                dBRM = 3750
                dBR = 10
            Case cruise
                dBRM = 3750
                dBR = 20
            Case torpedo
                dBRM = 1250
                dBR = 30
        End Select
        Dim iBonusRR As Integer
        iBonusRR = dBR * dBRM
        If cBVel.SelectedIndex > 0 Then
            iBonusRR = iBonusRR * (1 + 0.05 * cBVel.SelectedIndex)
        End If
        If cBFli.SelectedIndex > 0 Then
            iBonusRR = iBonusRR * (1 + 0.05 * cBFli.SelectedIndex)
        End If
        Return iBonusRR
    End Function

    ''' <summary>
    ''' Damage of one type against a target of size TSig moving at TVel. Per-type bonuses are
    ''' applied in the Select Case, then cTNP, cWU and cBDmg for every type. The result is dBD times
    ''' a size factor capped at 1, times a velocity falloff, converted to Integer on return with
    ''' halves going to even.
    ''' </summary>
    Private Function CalcDamage(ByVal Type As Integer, ByVal TSig As Integer, ByVal TVel As Integer) As Integer
        Dim dBD, dBDAM, dTVA
        Select Case Type
            Case rocket
                dBD = 25
                dTVA = 2000
                dBDAM = 20
                ' Each type's own box raises dBD by 5% per index. Rocket and torpedo ignore cGMP.
                If cRock.SelectedIndex > 0 Then
                    dBD = dBD * (1 + 0.05 * cRock.SelectedIndex)
                End If
            Case standard
                dBD = 75
                dTVA = 1000
                dBDAM = 50
                ' cGMP lowers dBDAM by 5% per index for standard, heavy and cruise, so a smaller
                ' target already reaches the full size factor.
                If cGMP.SelectedIndex > 0 Then
                    dBDAM = dBDAM * (1 - 0.05 * cGMP.SelectedIndex)
                End If
                If cStan.SelectedIndex > 0 Then
                    dBD = dBD * (1 + 0.05 * cStan.SelectedIndex)
                End If
            Case heavy
                dBD = 150
                dTVA = 750
                dBDAM = 150
                If cGMP.SelectedIndex > 0 Then
                    dBDAM = dBDAM * (1 - 0.05 * cGMP.SelectedIndex)
                End If
                If cHeav.SelectedIndex > 0 Then
                    dBD = dBD * (1 + 0.05 * cHeav.SelectedIndex)
                End If
            Case cruise
                dBD = 300
                dTVA = 500
                dBDAM = 300
                If cGMP.SelectedIndex > 0 Then
                    dBDAM = dBDAM * (1 - 0.05 * cGMP.SelectedIndex)
                End If
                If cCrui.SelectedIndex > 0 Then
                    dBD = dBD * (1 + 0.05 * cCrui.SelectedIndex)
                End If
            Case torpedo
                dBD = 450
                dTVA = 250
                dBDAM = 400
                If cTorp.SelectedIndex > 0 Then
                    dBD = dBD * (1 + 0.05 * cTorp.SelectedIndex)
                End If
        End Select
        ' cTNP raises dTVA by 10% per index, so velocity starts cutting damage only at a higher
        ' speed.
        If cTNP.SelectedIndex > 0 Then
            dTVA = dTVA * (1 + 0.1 * cTNP.SelectedIndex)
        End If
        ' Bonuses multiply rather than add. Standard with cStan at 5 and cBDmg at 5 gives 75 *
        ' 1.25 * 1.25 = 117.1875, with no rounding until the return.
        If cWU.SelectedIndex > 0 Then
            dBD = dBD * (1 + 0.02 * cWU.SelectedIndex)
        End If
        If cBDmg.SelectedIndex > 0 Then
            dBD = dBD * (1 + 0.05 * cBDmg.SelectedIndex)
        End If
        Dim damageC As Single
        Dim damageV As Single
        Dim damage
        ' damageC is TSig / dBDAM capped at 1. Targets at least dBDAM in size take full damage,
        ' and smaller ones a proportional share: standard against size 25 gets 25 / 50 = 0.5.
        damageC = Math.Min(1, TSig / dBDAM)
        ' damageV is how far TVel exceeds dTVA, and 0 at or below it, so slower targets lose
        ' nothing to velocity.
        damageV = Math.Max(0, (TVel - dTVA))
        ' The falloff is exp(-(damageV / 1500)^2). Example: standard, no bonuses, TSig 50, TVel
        ' 2500. Then damageC = 1, damageV = 1500, the factor is exp(-1) ≈ 0.368, and damage is 75
        ' * 0.368 ≈ 27.6, returned as 28.
        damage = dBD * damageC * Math.Exp(-1 * ((damageV ^ 2) / (1500 ^ 2)))
        Return damage
    End Function

    ''' <summary>
    ''' Same base table and formula as CalcDamage but with only cBDmg applied. The gap to the
    ''' CalcDamage result is therefore the effect of the per-type boxes, cGMP, cTNP and cWU.
    ''' </summary>
    Private Function ZCalcDamage(ByVal Type As Integer, ByVal TSig As Integer, ByVal TVel As Integer) As Integer
        Dim dBD, dBDAM, dTVA
        Select Case Type
            Case rocket
                dBD = 25
                dTVA = 2000
                dBDAM = 20
            Case standard
                dBD = 75
                dTVA = 1000
                dBDAM = 50
            Case heavy
                dBD = 150
                dTVA = 750
                dBDAM = 150
            Case cruise
                dBD = 300
                dTVA = 500
                dBDAM = 300
            Case torpedo
                dBD = 450
                dTVA = 250
                dBDAM = 400
        End Select

        If cBDmg.SelectedIndex > 0 Then
            dBD = dBD * (1 + 0.05 * cBDmg.SelectedIndex)
        End If
        Dim damageC As Single
        Dim damageV As Single
        Dim damage
        damageC = Math.Min(1, TSig / dBDAM)
        damageV = Math.Max(0, (TVel - dTVA))
        damage = dBD * damageC * Math.Exp(-1 * ((damageV ^ 2) / (1500 ^ 2)))
        Return damage
    End Function

    ''' <summary>
    ''' Resets the selectors, then draws the range chart that cDisplay index 0 stands for. DrawRange
    ''' is called directly, so the Enabled state of the inputs stays as DrawSelectedGraph last set
    ''' it.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitCombo()
        DrawRange()
    End Sub

    ''' <summary>
    ''' Each selector and check box handler below redraws whatever chart cDisplay selects. A change
    ''' to an input the current chart ignores still repaints it from scratch.
    ''' </summary>
    Private Sub cDisplay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDisplay.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cRock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cRock.SelectedIndexChanged
        DrawGraph()
    End Sub

    ''' <summary>
    ''' No calculation reads cRockS, and DrawSelectedGraph disables it in every mode. The same holds
    ''' for the other boxes ending in S and for cMLO, cRL and cBROF.
    ''' </summary>
    Private Sub cRockS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cRockS.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cStan_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cStan.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cStanS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cStanS.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cHeav_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cHeav.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cHeavS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cHeavS.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cCrui_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cCrui.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cCruiS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cCruiS.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cTorp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cTorp.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cTorpS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cTorpS.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cMLO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMLO.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cRL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cRL.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cMB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMB.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cMP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMP.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cTNP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cTNP.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cGMP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cGMP.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cWU_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cWU.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cBROF_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBROF.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cBVel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBVel.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cBDmg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBDmg.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cBFli_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBFli.SelectedIndexChanged
        DrawGraph()
    End Sub

    ''' <summary>
    ''' cTP and cMWD change the target sizes used by the damage and velocity charts. The range chart
    ''' ignores them but is still redrawn.
    ''' </summary>
    Private Sub cTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cTP.CheckedChanged
        DrawGraph()
    End Sub

    Private Sub cMWD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMWD.CheckedChanged
        DrawGraph()
    End Sub

    ''' <summary>
    ''' cClass feeds only DrawVelocity and cVel only DrawDamage. Either one still redraws whichever
    ''' chart is selected.
    ''' </summary>
    Private Sub cClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cClass.SelectedIndexChanged
        DrawGraph()
    End Sub

    Private Sub cVel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cVel.SelectedIndexChanged
        DrawGraph()
    End Sub
End Class
