Imports System.Collections.Generic
Imports System.Reflection

''' <summary>
''' Each test shows a Form1, so its own Load runs, sets selectors as a user does and reads the
''' chart in pbGraph, the Enabled selectors or, for the rules, the Private calculations.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' Type numbers passed to the Private calculations. Rocket is 1, so type - 1 gives the bar slot
    ''' in AssertRange and AssertDamage. The arrays in the navigation test are indexed by type
    ''' directly, with slot 0 unused.
    ''' </summary>
    Const rocket As Integer = 1
    Const standard As Integer = 2
    Const heavy As Integer = 3
    Const cruise As Integer = 4
    Const torpedo As Integer = 5

    Private Shared Function Shown() As Form1
        ' Showing the form, not just constructing it, raises Load, so the selectors and pbGraph
        ' are filled before any test reads them.
        Dim f As New Form1()
        f.Show()
        Return f
    End Function

    Private Shared Function Sel(ByVal f As Form1, ByVal name As String) As Control
        ' With searchAll set to True, Find also searches nested containers. Taking element (0)
        ' throws when no control has that name, so a misspelt name fails the test instead of being
        ' skipped.
        Return f.Controls.Find(name, True)(0)
    End Function

    Private Shared Sub Pick(ByVal f As Form1, ByVal name As String, ByVal index As Integer)
        ' Setting SelectedIndex raises the same change event as a user's pick, and the tests
        ' expect the chart to be redrawn from it. An index of -1 clears the selection.
        CType(Sel(f, name), ComboBox).SelectedIndex = index
    End Sub

    Private Shared Function Chart(ByVal f As Form1) As Bitmap
        ' Tests call Chart again after each Pick rather than reuse an earlier bitmap.
        Return CType(CType(Sel(f, "pbGraph"), PictureBox).Image, Bitmap)
    End Function

    Private Shared Function Selectors(ByVal parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each c As Control In parent.Controls
            ' cDisplay picks which chart is drawn, so it is left out here and checked on its own
            ' in the start test.
            If (TypeOf c Is ComboBox OrElse TypeOf c Is CheckBox) AndAlso c.Name <> "cDisplay" Then found.Add(c)
            ' Recursion also runs into matched controls, so every nested selector is collected.
            found.AddRange(Selectors(c))
        Next
        Return found
    End Function

    Private Shared Sub AssertEnabled(ByVal f As Form1, ByVal ParamArray names() As String)
        For Each c As Control In Selectors(f)
            ' Each collected selector must be Enabled exactly when its name is listed, and the
            ' failure message is that selector's name.
            Assert.True(c.Enabled = (Array.IndexOf(names, c.Name) >= 0), c.Name)
        Next
    End Sub

    ' Bars and curves are tinted; text, gridlines and outlines are grey.
    Private Shared Function Tinted(ByVal p As Color) As Boolean
        ' Takes the spread between the largest and smallest channel. Grey has a spread of 0. For
        ' example, (200,100,50) has a spread of 150 and counts as tinted, while (120,125,118) has
        ' a spread of 7 and does not.
        Return Math.Max(p.R, Math.Max(p.G, p.B)) - Math.Min(p.R, Math.Min(p.G, p.B)) > 12
    End Function

    ' Height in pixels of the bar standing on the axis (y = 380) at column x.
    Private Shared Function Bar(ByVal bmp As Bitmap, ByVal x As Integer) As Integer
        ' The search starts on the row just above the axis and climbs while pixels stay tinted. A
        ' column with no bar returns 0.
        Dim y As Integer = 379
        While Tinted(bmp.GetPixel(x, y))
            y -= 1
        End While
        Return 379 - y
    End Function

    Private Shared Sub AssertBar(ByVal expected As Double, ByVal bmp As Bitmap, ByVal x As Integer)
        ' The tolerance is ±2 px. For example, a base of 4500 m at 500 m a pixel is 9 px, so 7 to
        ' 11 passes.
        Assert.InRange(Bar(bmp, x), CInt(expected) - 2, CInt(expected) + 2)
    End Sub

    Private Shared Function Curve(ByVal bmp As Bitmap, ByVal x As Integer, ByVal y As Integer) As Boolean
        ' Five rows centred on y are checked, so a curve a pixel or two off the expected line
        ' still counts.
        For row As Integer = y - 2 To y + 2
            If Tinted(bmp.GetPixel(x, row)) Then Return True
        Next
        Return False
    End Function

    Private Shared Function Calc(ByVal f As Form1, ByVal name As String, ByVal ParamArray args() As Object) As Integer
        ' Reflection reaches Private instance methods. The args are passed in order, so they must
        ' match the target's parameters.
        Return GetType(Form1).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Function

    ' Range bars: base at 50 + 80 * type, skill 35 px to the right; 500 m a pixel.
    Private Shared Sub AssertRange(ByVal bmp As Bitmap, ByVal type As Integer, ByVal baseM As Double, ByVal skillM As Double)
        ' For example, rocket is measured at columns 67 and 102, and cruise at 307 and 342, where
        ' 75000 m comes to 150 px.
        AssertBar(baseM / 500, bmp, 67 + 80 * (type - 1))
        AssertBar(skillM / 500, bmp, 102 + 80 * (type - 1))
    End Sub

    ' Damage bars: group g starts at 50 + 55 * g, base and skill bar 5 px each; 2 damage a pixel.
    Private Shared Sub AssertDamage(ByVal bmp As Bitmap, ByVal group As Integer, ByVal type As Integer, ByVal baseD As Double, ByVal skillD As Double)
        ' For example, group 7 torpedo is measured at columns 477 and 482, where 450 damage comes
        ' to 225 px.
        AssertBar(baseD / 2, bmp, 52 + 55 * group + 10 * (type - 1))
        AssertBar(skillD / 2, bmp, 57 + 55 * group + 10 * (type - 1))
    End Sub

    <Fact>
    Public Sub StartShowsFirstItemsAndRangeChart()
        ' Using disposes the form, so each test starts from a fresh Load.
        Using f = Shown()
            Assert.True(f.Visible)
            For Each c As Control In Selectors(f)
                If TypeOf c Is ComboBox Then Assert.Equal(0, CType(c, ComboBox).SelectedIndex)
            Next
            Assert.Equal(0, CType(Sel(f, "cDisplay"), ComboBox).SelectedIndex)
            Dim bmp = Chart(f)
            ' With every skill at index 0, the base and skill bars are expected to be equal.
            AssertRange(bmp, rocket, 4500, 4500)
            AssertRange(bmp, standard, 18750, 18750)
            AssertRange(bmp, heavy, 37500, 37500)
            AssertRange(bmp, cruise, 75000, 75000)
            AssertRange(bmp, torpedo, 37500, 37500)
        End Using
    End Sub

    <Fact>
    Public Sub RangeChartFollowsItsSkills()
        Using f = Shown()
            AssertEnabled(f, "cMB", "cMP", "cBVel", "cBFli")
            Pick(f, "cMB", 5)
            Pick(f, "cMP", 5)
            ' At level 5, cMB and cMP raise only the cruise skill bar, to 168750, which is 2.25 ×
            ' 75000.
            AssertRange(Chart(f), cruise, 75000, 168750)
            Pick(f, "cMB", 0)
            Pick(f, "cMP", 0)
            Pick(f, "cBVel", 2)
            Pick(f, "cBFli", 2)
            ' At level 2, cBVel and cBFli move both bars to 90750, which is 1.21 × 75000.
            AssertRange(Chart(f), cruise, 90750, 90750)
        End Using
    End Sub

    <Fact>
    Public Sub DamageChartFollowsLevelsAndTargetVelocity()
        Using f = Shown()
            Pick(f, "cDisplay", 1)
            ' The damage chart swaps the range skills for the damage skills plus cVel.
            AssertEnabled(f, "cRock", "cStan", "cHeav", "cCrui", "cTorp", "cTNP", "cGMP", "cWU", "cBDmg", "cTP", "cMWD", "cVel")
            AssertDamage(Chart(f), 7, torpedo, 450, 450)
            Pick(f, "cHeav", 5)
            ' Heavy at level 5 lifts only the skill bar, from 150 to 187.5, which is 1.25 ×.
            AssertDamage(Chart(f), 7, heavy, 150, 187.5)
            Pick(f, "cVel", 10)
            ' 350 is the same value CalcDamage gives a torpedo at 1000 m/s in the rules test.
            AssertDamage(Chart(f), 7, torpedo, 350, 350)
        End Using
    End Sub

    <Fact>
    Public Sub VelocityChartFollowsTargetClass()
        Using f = Shown()
            Pick(f, "cDisplay", 2)
            ' The velocity chart enables cClass in place of cVel.
            AssertEnabled(f, "cRock", "cStan", "cHeav", "cCrui", "cTorp", "cTNP", "cGMP", "cWU", "cBDmg", "cTP", "cMWD", "cClass")
            ' A torpedo does 28 to a Capsule and 450 to a Battleship (y = 380 - 225) below 250 m/s.
            Assert.False(Curve(Chart(f), 45, 155))
            ' y 155 is 380 - 450 / 2, the torpedo's full damage at 2 damage a pixel.
            Pick(f, "cClass", 9)
            Assert.True(Curve(Chart(f), 45, 155))
            ' At 1500 m/s it falls to 225 (y = 268).
            Assert.True(Curve(Chart(f), 190, 268))
        End Using
    End Sub

    <Fact>
    Public Sub DamageCapsSignatureAndFallsOffAboveThresholdVelocity()
        Using f = Shown()
            ' The arguments are type, then target signature, then velocity.
            Assert.Equal(75, Calc(f, "ZCalcDamage", heavy, 75, 0))
            Assert.Equal(150, Calc(f, "ZCalcDamage", heavy, 600, 0))
            Assert.Equal(450, Calc(f, "CalcDamage", torpedo, 450, 250))
            Assert.Equal(350, Calc(f, "CalcDamage", torpedo, 450, 1000))
        End Using
    End Sub

    <Fact>
    Public Sub PrecisionTouchesOnlyStandardHeavyAndCruise()
        Using f = Shown()
            Pick(f, "cDisplay", 1)
            Pick(f, "cGMP", 5)
            ' The expectations pin the result of every type at cGMP level 5.
            Assert.Equal(12, Calc(f, "CalcDamage", rocket, 10, 0))
            Assert.Equal(50, Calc(f, "CalcDamage", standard, 25, 0))
            Assert.Equal(100, Calc(f, "CalcDamage", heavy, 75, 0))
            Assert.Equal(200, Calc(f, "CalcDamage", cruise, 150, 0))
            Assert.Equal(225, Calc(f, "CalcDamage", torpedo, 200, 0))
        End Using
    End Sub

    <Fact>
    Public Sub NavigationRaisesVelocityThresholdOfEveryType()
        Dim full() As Integer = {0, 25, 75, 150, 300, 450}
        Dim threshold() As Integer = {0, 2000, 1000, 750, 500, 250}
        Using f = Shown()
            Pick(f, "cDisplay", 1)
            Pick(f, "cTNP", 5)
            For type As Integer = rocket To torpedo
                ' threshold × 3 \ 2 is 1.5 times each type's threshold, for example 3000 m/s for
                ' rocket. With cTNP at level 5, CalcDamage still returns full damage there, while
                ' ZCalcDamage is expected to return less.
                Assert.Equal(full(type), Calc(f, "CalcDamage", type, 1000, threshold(type) * 3 \ 2))
                Assert.True(Calc(f, "ZCalcDamage", type, 1000, threshold(type) * 3 \ 2) < full(type))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub MwdAndPaintingResizeTheTarget()
        Using f = Shown()
            Pick(f, "cDisplay", 1)
            ' Capsule 25 m, with MWD 125 m; L. Indy 250 m, painted 312 m.
            CType(Sel(f, "cMWD"), CheckBox).Checked = True
            AssertDamage(Chart(f), 0, torpedo, 140.6, 140.6)
            CType(Sel(f, "cMWD"), CheckBox).Checked = False
            CType(Sel(f, "cTP"), CheckBox).Checked = True
            AssertDamage(Chart(f), 5, torpedo, 351, 351)
            Pick(f, "cDisplay", 2)
            Pick(f, "cClass", 7)
            ' 351 \ 2 is 175, so the curve should pass y 205.
            Assert.True(Curve(Chart(f), 45, 380 - 351 \ 2))
        End Using
    End Sub

    <Fact>
    Public Sub UnselectedSelectorCountsAsLevelZero()
        Using f = Shown()
            ' -1 clears a selection, and both range calculations then return the cruise base of
            ' 75000.
            Pick(f, "cMB", -1)
            Pick(f, "cBVel", -1)
            Assert.Equal(75000, Calc(f, "CalcRange", cruise))
            Assert.Equal(75000, Calc(f, "ZCalcRange", cruise))
            Pick(f, "cDisplay", 1)
            Pick(f, "cHeav", -1)
            Pick(f, "cTNP", -1)
            Pick(f, "cBDmg", -1)
            ' Heavy at signature 1000 and velocity 0 gives its full 150, as at level 0.
            Assert.Equal(150, Calc(f, "CalcDamage", heavy, 1000, 0))
        End Using
    End Sub
End Class
