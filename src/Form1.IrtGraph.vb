' Handles this item-editing form's editing toolbar, its option-sort and zoom buttons, and the
' drawing of item response theory characteristic curves on a bitmap shown in irtGraph. plotGraph
' parses comma-separated parameter lists into the form's parameter arrays, creates a fresh bitmap
' and graphics surface, and calls plotGraph2 to draw one page of up to three curves. The
' navigation buttons reuse that bitmap: each clears it, sets nextIndex and calls plotGraph2 again,
' which leaves nextIndex at the first item of the following page. otherinit records the starting
' control geometry and fills the option label and rich text arrays that the sort buttons read.
Partial Public Class Form1
    Inherits Form
    '-------------------------------------------------------------------------------------
    'subs stored in other modules:
    '-------------------------------------------------------------------------------------
    'format_module: generalSortOptions, ViewMinus, viewPlus, allEdit
    '-------------------------------------------------------------------------------------

    '-------------------------------------------------------------------------------------
    'Form variables: 
    '-------------------------------------------------------------------------------------
    Public noleadin As Integer = 0          'the "noleadin" value.
    '-------------------------------------------------------------------------------------


    '-------------------------------------------------------------------------------------
    'browser:
    '-------------------------------------------------------------------------------------
    Private heightChange As Integer = 25, widthChange As Integer = 35, heightMin As Integer = 25, widthMin As Integer = 525, heightMinChoice As Integer = 25
    '-------------------------------------------------------------------------------------

    '-------------------------------------------------------------------------------------
    'decomposition of stimulus materials:
    '-------------------------------------------------------------------------------------
    Dim currentFontType As Integer = 0    'fonttype 0 = defaultFont, 1 = autoDiscretFont
    '------------------------------------------------------------------------------------

    '-------------------------------------------------------------------------------------
    'panel variables:
    '-------------------------------------------------------------------------------------
    Dim temString As String = ""                    'holding string for bcb table
    ''' <summary>
    ''' Position in the parameter arrays of the first item on the next page. plotGraph2 reads and
    ''' advances it, so after any plot it sits on a page boundary, not on the last item drawn.
    ''' </summary>
    Dim nextIndex As Integer = 0
    ''' <summary>
    ''' The three item caption labels, indexed by a curve's slot on the page and filled in
    ''' plotGraph.
    ''' </summary>
    Dim itemLabels(2) As Label
    ''' <summary>
    ''' Curves per page, 1 to 3 as accepted by plotGraph; paging also uses it as its step size.
    ''' </summary>
    Dim numConcurrent As Integer = 1
    '-------------------------------------------------------------------------------------

    '-------------------------------------------------------------------------------------
    'additional variables and arrays to implement layouts for options, A-type and R-type items
    '-------------------------------------------------------------------------------------
    Dim mode As Integer = 0     '0 (normal drag-drop), 1 = calibrate (In this mode choices will be set to empty RTF and marked as such), 2 = calibration check (Choices will be false structures with blank RTFs). 
    Dim controlLoaded As Boolean = False
    Dim action As String = ""

    '-------------------------------------------------------------------------------------

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' One handler serves nine toolbar buttons. The clicked button is passed on as sender, so
    ''' allEdit can act on the rich text box that last had focus. Any runtime error is shown in a
    ''' message box naming this form and method and is not propagated.
    ''' </summary>
    Private Sub allEditButton_Click(sender As Object, e As EventArgs) Handles resetFormatButton.Click, CutButton.Click, CopyButton.Click, PasteButton.Click, undoButton.Click, formatButton.Click, colorButton.Click, superscriptButton.Click, subScriptButton.Click
        On Error GoTo Err_Hand
        allEdit(onfocusRTF, sender, e)
        Exit Sub
Err_Hand:
888:    MsgBox(Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name + "::" + Err.Description)
    End Sub

    ''' <summary>
    ''' Clearing Text empties the picture box, which removes any embedded image.
    ''' </summary>
    Private Sub removePicButton_Click(sender As Object, e As EventArgs) Handles removePicButton.Click
        pictureRTF.Text = ""
    End Sub

    ''' <summary>
    ''' It has no Handles clause, so it runs only when attached with AddHandler.
    ''' </summary>
    Private Sub resizeButton_Click(sender As Object, e As EventArgs)
        resetPhoto()
    End Sub


    'allow enlargement of the text box

    Private Sub enlargeButton_Click(sender As Object, e As EventArgs) Handles enlargeButton.Click
        On Error GoTo Err_Hand
        ' onfocusRTF is Nothing until some rich text box has taken focus, and the enlarge dialog
        ' needs a box to edit.
        If onfocusRTF Is Nothing Then
            MsgBox("No text box selected.")
            Exit Sub
        End If
        enlargeForm.setRTF(onfocusRTF)
        ' ShowDialog blocks until the enlarge window closes, so this handler finishes only after
        ' the user is done there.
        enlargeForm.ShowDialog()
        Exit Sub
Err_Hand:
888:    MsgBox(Me.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name + "::" + Err.Description)

    End Sub

    Private Sub sortCmd_Click(sender As Object, e As EventArgs) Handles sortCmd.Click, AtypeSortButton.Click, RtypeSortButton.Click
        ' sender.name is late bound, so the match is made by control name. A sender matching none
        ' of the three leaves RtfBoxes as it was before the call.
        Select Case sender.name
            Case sortCmd.Name
                RtfBoxes = OptionsRTFs
            Case AtypeSortButton.Name
                RtfBoxes = AtypeOptionsRTFs
            Case RtypeSortButton.Name
                RtfBoxes = RtypeOptionsRTFs
        End Select
        generalSortOptions(RtfBoxes)
    End Sub

    Private Sub viewPlusButton_Click(sender As Object, e As EventArgs) Handles viewPlusButton.Click
        viewPlus(itemRtf)
    End Sub

    Private Sub ViewMinusButton_Click(sender As Object, e As EventArgs) Handles ViewMinusButton.Click
        ViewMinus(itemRtf)
    End Sub

    '-------------------------------------------------------------------------------------
    'IRTGraphModule: 
    '-------------------------------------------------------------------------------------
    'This subroutine activates the graph and displays the item characteristic curves for the items whose ItemIDs are stored in _itemIDs, 
    'using the item response theory model types and the a, b, and possibly c parameters stored in _graphTypes, _aParams, _bParams and _cParams.  
    'The number of graphs to be displayed concurrently (max 3) is dependent on _numConcurrent. 
    'If this is smaller than the number of graphs to be plotted, then there are also panel navigation buttons.

    Public Sub plotGraph(ByRef _itemIDs As String, ByRef _graphTypes As String, ByRef _aParams As String, ByRef _bParams As String, ByRef _cParams As String, ByRef _notus As String, ByVal _numConcurrent As Integer)

        ' Only three curve slots exist (itemLabels, the caption Select Case and the curve colours
        ' used), so larger page sizes are refused before any state changes.
        If _numConcurrent > 3 Then
            MsgBox("Max number of graphs to display concurrently is 3.")
            Exit Sub
        End If

        viewPlusButton.Visible = False

        'turn the string input into arrays
        Dim sArray() As String
        Dim i As Integer
        ' Each list is split on commas and converted with Val, so empty or non-numeric entries
        ' become 0; for example "12, 7,x" gives 12, 7, 0. Each array is sized by its own list, but
        ' plotGraph2 walks the length of aParams and reads the other arrays at the same index, so
        ' every list needs at least as many entries as the a list.
        sArray = Split(_itemIDs, ",")
        ReDim itemIDs(UBound(sArray))
        For i = 0 To UBound(sArray)
            itemIDs(i) = Val(sArray(i))
        Next
        sArray = Split(_graphTypes, ",")
        ReDim graphTypes(UBound(sArray))
        For i = 0 To UBound(sArray)
            graphTypes(i) = Val(sArray(i))
        Next
        sArray = Split(_aParams, ",")
        ReDim aParams(UBound(sArray))
        For i = 0 To UBound(sArray)
            aParams(i) = Val(sArray(i))
        Next
        sArray = Split(_bParams, ",")
        ReDim bParams(UBound(sArray))
        For i = 0 To UBound(sArray)
            bParams(i) = Val(sArray(i))
        Next
        sArray = Split(_cParams, ",")
        ReDim cParams(UBound(sArray))
        For i = 0 To UBound(sArray)
            cParams(i) = Val(sArray(i))
        Next
        sArray = Split(_notus, ",")
        ReDim notus(UBound(sArray))
        For i = 0 To UBound(sArray)
            notus(i) = Val(sArray(i))
        Next

        numConcurrent = _numConcurrent

        itemLabels(0) = itemLabel1
        itemLabels(1) = itemLabel2
        itemLabels(2) = itemLabel3

        'cleanup
        irtGraph.Visible = True
        irtPanel.Visible = True
        irtGraph.BackColor = Color.WhiteSmoke
        ' Paging restarts at the first item.
        nextIndex = 0
        ' The previous plot's bitmap is released once the graph box no longer shows it.
        If Not IsNothing(bit) Then irtGraph.Image = Nothing : g.Dispose() : bit.Dispose()
        ' The bitmap takes irtGraph's current size, and plotGraph2 scales from irtGraph's size at
        ' draw time. The two match until irtGraph is resized; calling plotGraph again rebuilds the
        ' bitmap.
        bit = New Bitmap(irtGraph.Width, irtGraph.Height)
        g = Graphics.FromImage(bit)
        plotGraph2()

        'Turn on the panel buttons
        If UBound(aParams) > numConcurrent - 1 Then
            topButton.Visible = True
            topButton.Enabled = False
            previousButton.Visible = True
            previousButton.Enabled = False
            nextButton.Visible = True
            nextButton.Enabled = True
            endButton.Visible = True
            endButton.Enabled = True
        End If

    End Sub


    ''' <summary>
    ''' Draws one page of curves, starting at nextIndex, onto the shared graphics g, then hands the
    ''' bitmap to irtGraph. Axes and grid are redrawn on every call because the callers clear g
    ''' first.
    ''' </summary>
    Private Sub plotGraph2()

        ' eBase approximates e to three decimals, so the curves below are logistic in base 2.718.
        Dim theta As Single = 0.0, eBase As Single = 2.718, z As Single
        Dim currentIndex As Integer, notu As Integer
        Dim a As Single, b As Single, c As Single, xint As Integer, yint As Integer, xx As Integer, yy As Integer, unitx As Single, unity As Single, u As Integer, v As Integer, x As Single
        Dim counter As Integer
        'graphics initialisations:
        Dim myPen1 As Pen = New Pen(Color.Blue, 3), myPen2 As Pen = New Pen(Color.Blue, 1), myPen3 As Pen = New Pen(Color.Red, 2)
        Dim graphInitx As Integer = 30
        Dim graphInity As Integer = 30

        Dim aString As StringFormat = New StringFormat(StringFormatFlags.DirectionVertical)
        aString.Alignment = StringAlignment.Center
        aString.LineAlignment = StringAlignment.Center
        Dim Font1 As Font = New Font("Times New Roman", 8)
        Dim Font2 As Font = New Font("Courier New", 12)
        Dim Point1 As Point, Point2 As Point

        On Error GoTo Err_Hand

        'Draw x axis
        g.DrawLine(myPen1, graphInitx, irtGraph.Height - graphInity, irtGraph.Width - graphInitx, irtGraph.Height - graphInity)
        ' Pixels per unit of x. The plot spans x = -5 to 5 across the width minus a 30 pixel
        ' margin on each side; for example, a width of 560 gives 50 pixels per unit.
        unitx = (irtGraph.Width - (2 * graphInitx)) / 10
        x = -5
        While x <= 5
            ' x maps to graphInitx + (5 + x) * unitx, so x = -5 lands on the left margin and x = 5
            ' on the right. Each tick also gets a vertical grid line up to the top margin.
            Point1.X = graphInitx + ((5 + x) * unitx)
            Point1.Y = irtGraph.Height - graphInity + 5
            Point2.X = Point1.X
            Point2.Y = graphInity
            g.DrawLine(myPen2, Point1, Point2)
            Point1.X = graphInitx + ((5 + x) * unitx)
            Point1.Y = irtGraph.Height - graphInity + 15
            g.DrawString(x, Font1, Brushes.Black, Point1, aString)
            x = x + 1
        End While
        Point1.X = irtGraph.Width - graphInitx + 10
        Point1.Y = irtGraph.Height - graphInity
        g.DrawString("X", Font1, Brushes.Black, Point1, aString)
        'end of x axis
        'Draw y axis
        g.DrawLine(myPen1, graphInitx, graphInity, graphInitx, irtGraph.Height - graphInity)
        ' Starts one step below zero so the first pass draws the 0 line. The five passes mark 0,
        ' 0.25, 0.5, 0.75 and 1.
        x = -0.25
        ' unity is the whole plot height in pixels, because probabilities run from 0 at the bottom
        ' margin to 1 at the top.
        unity = irtGraph.Height - (2 * graphInity)
        For counter = 1 To 5
            x = x + 0.25
            Point1.X = graphInitx - 5
            Point1.Y = irtGraph.Height - graphInity - (unity * x)
            Point2.X = irtGraph.Width - graphInitx
            Point2.Y = Point1.Y
            g.DrawLine(myPen2, Point1, Point2)
            Point1.X = graphInitx - 20
            Point1.Y = irtGraph.Height - graphInity - (unity * x)
            g.DrawString(x, Font1, Brushes.Black, Point1, aString)
        Next
        Point1.X = graphInitx - 3
        Point1.Y = graphInity - 10
        g.DrawString("Y", Font1, Brushes.Black, Point1, aString)
        'end of y axis
        'continuing initialisations: the graphInit constants are not rescalable at the moment, so don't play too much with the window size.
        unity = irtGraph.Height - (2 * graphInity)
        unitx = (irtGraph.Width - (2 * graphInitx)) / 10
        ' Indexed directly by graph type 1 to 3; slot 0 has no name.
        Dim modelNames(3) As String      'array containing names of the three models.
        ' Curve colours by page slot. Only slots 0 to 2 are reached, since numConcurrent is at
        ' most 3.
        Dim colors(4) As Color

        'These not initialised
        modelNames(1) = "1PLM: Rasch Model"
        modelNames(2) = "2PLM"
        modelNames(3) = "3PLM"

        colors(0) = Color.Red
        colors(1) = Color.DarkGreen
        colors(2) = Color.Blue
        colors(3) = Color.Black
        colors(4) = Color.Orange

        'Set panel of labels.
        Dim index As Integer    'index of position in panel.
        Dim i As Integer        'index of parameter arrays
        Dim id As Integer       'id of item
        Dim nid As Integer      'noteid of item
        index = 0
        graphLabel2.Visible = False
        graphLabel3.Visible = False
        For i = 0 To UBound(itemLabels)
            itemLabels(i).Visible = False
        Next
        ' Stops at the end of the items or when the page is full, whichever comes first.
        While nextIndex <= UBound(aParams) And index < numConcurrent
            currentIndex = nextIndex
            a = aParams(currentIndex)
            b = bParams(currentIndex)
            c = cParams(currentIndex)
            graphType = graphTypes(currentIndex)
            id = itemIDs(currentIndex)
            notu = notus(currentIndex)

            'Label against the item and the graph
            Select Case index
                ' Each slot has its own model caption. The second and third captions are shown
                ' only when their slot gets a curve.
                Case 0
                    graphTypeLabel1.Text = modelNames(graphType)
                Case 1
                    graphLabel2.Visible = True
                    graphLabel2.Text = modelNames(graphType)
                Case 2
                    graphLabel3.Visible = True
                    graphLabel3.Text = modelNames(graphType)
            End Select

            'Increase x from left to right to generate the probabilities to generate the curve data
            x = -5
            While x <= 5
                ' Type 1 is a logistic in x - a, so the probability is 0.5 where x equals a; for
                ' example, a = 1 and x = 1 give z = 1 and 1 / (1 + 1) = 0.5.
                If graphType = 1 Then
                    z = eBase ^ (x - a)
                    theta = z / (1 + z)
                ElseIf graphType = 2 Then
                    ' Type 2 scales x by b before subtracting a, so the curve crosses 0.5 where b
                    ' * x = a; for example, b = 2 and a = 1 cross at x = 0.5.
                    z = eBase ^ (b * x - a)
                    theta = z / (1 + z)
                ElseIf graphType = 3 Then
                    ' 3PL curve: theta = c + (1 - c) / (1 + e^(-b(x - a))), so c is the lower
                    ' asymptote and, as in the label, a is the difficulty and b the discrimination.
                    z = (1 + eBase ^ (-1 * b * (x - a)))
                    ' For example, c = 0.2 at x = a gives z = 2 and theta = 0.2 + 0.8 / 2 = 0.6.
                    theta = c + (1 - c) / z
                End If
                ' Converts the point to pixels with the same mappings as the axes, so a theta of
                ' 0.5 lands half way up the plot.
                u = graphInitx + ((5 + x) * unitx)
                v = irtGraph.Height - graphInity - (theta * unity)
                ' The first sample has no previous point yet, so drawing begins at the second
                ' sample. Each point is joined to the one before it by a segment 0.01 wide in x.
                If x > -5.0 Then
                    myPen3.Color = colors(index)
                    g.DrawLine(myPen3, xx, yy, u, v)
                End If
                xx = u
                yy = v
                x = x + 0.01
            End While

            'Label the item
            itemLabels(index).Visible = True
            ' For example, item 12 with notu 3 reads "ItemID:12 (3)", followed by the parameters
            ' the model uses.
            itemLabels(index).Text = "ItemID:" & id & " (" & notu & ")"
            If graphType = 3 Then
                itemLabels(index).Text = itemLabels(index).Text & " Difficulty=" & a & "; Discrimination=" & b & "; Guess=" & c
            ElseIf graphType = 2 Then
                itemLabels(index).Text = itemLabels(index).Text & " Difficulty=" & a & "; Discrimination=" & b
            Else
                itemLabels(index).Text = itemLabels(index).Text & " Difficulty=" & a
            End If

            nextIndex += 1
            index += 1
        End While
        ' Skips the unused slots of a short last page so that nextIndex always moves by whole
        ' pages. With five items two per page, the pages leave nextIndex at 2, then 4, then 5 + 1
        ' = 6, and previousButton's 6 - 4 = 2 returns to the page starting at item 2.
        nextIndex += (numConcurrent - index)
        irtGraph.Image = bit
        ' Pens, fonts and the format are created on every call, so they are released here. The
        ' bitmap and g stay alive for the next page.
        myPen1.Dispose() : myPen2.Dispose() : myPen3.Dispose() : Font1.Dispose() : Font2.Dispose() : aString.Dispose()
        ' Button states are updated once nextIndex has its final value for this page.
        checkChangeButtons()
        Exit Sub
Err_Hand:
888:    MsgBox("IRTGraphModule:" + System.Reflection.MethodBase.GetCurrentMethod().Name + "::" + Err.Description)
    End Sub

    Private Sub topButton_Click(sender As Object, e As EventArgs) Handles topButton.Click
        Dim i As Integer
        nextIndex = 0
        ' Clearing to the background colour wipes the previous page, since plotGraph2 only draws
        ' on top of what the bitmap already holds.
        g.Clear(Color.WhiteSmoke)
        For i = 0 To UBound(itemLabels)
            itemLabels(i).Visible = False
        Next
        plotGraph2()
    End Sub

    Private Sub previousButton_Click(sender As Object, e As EventArgs) Handles previousButton.Click
        Dim i As Integer
        ' nextIndex points one page past the page on screen, so stepping back two pages lands on
        ' the start of the previous page; for example, numConcurrent 3 with items 3 to 5 showing
        ' gives 6 - 6 = 0. The clamp covers the first page.
        nextIndex = nextIndex - 2 * numConcurrent
        If nextIndex < 0 Then nextIndex = 0
        g.Clear(Color.WhiteSmoke)
        For i = 0 To UBound(itemLabels)
            itemLabels(i).Visible = False
        Next
        plotGraph2()
    End Sub

    Private Sub nextButton_Click(sender As Object, e As EventArgs) Handles nextButton.Click
        Dim i As Integer
        ' No index change is needed, because plotGraph2 already left nextIndex at the start of the
        ' following page.
        g.Clear(Color.WhiteSmoke)
        For i = 0 To UBound(itemLabels)
            itemLabels(i).Visible = False
        Next
        plotGraph2()
    End Sub

    Private Sub endButton_Click(sender As Object, e As EventArgs) Handles endButton.Click
        Dim i As Integer
        ' The page starts at the last item, so that item is drawn in the first slot and nextIndex
        ' ends one page past it.
        nextIndex = UBound(aParams)

        g.Clear(Color.WhiteSmoke)
        For i = 0 To UBound(itemLabels)
            itemLabels(i).Visible = False
        Next
        plotGraph2()
    End Sub



    ''' <summary>
    ''' Snapshots the starting size and position of each control for later rescaling, then reduces
    ''' the tab control to one page and fills the option arrays and type combos. Any failure is
    ''' reported with the Initialise prefix.
    ''' </summary>
    Public Sub otherinit()

        On Error GoTo Err_Hand

        Dim i As Integer
        'create the arrays to store the dimensions of each control downstream
        owidth = Me.Width
        _originalHeight = Me.Height
        numControls = Me.Controls.Count
        ' The arrays get Count + 1 slots. Indices 0 to Count - 1 hold the child controls in
        ' Controls order and the last slot holds the form itself; for example, 40 controls use 0
        ' to 39, with slot 40 for the form.
        ReDim oHeights(Me.Controls.Count)
        ReDim oWidths(Me.Controls.Count)
        ReDim oTops(Me.Controls.Count)
        ReDim oLefts(Me.Controls.Count)
        For i = 0 To numControls - 1
            oHeights(i) = Me.Controls.Item(i).Height
            oWidths(i) = Me.Controls.Item(i).Width
            oLefts(i) = Me.Controls.Item(i).Left
            oTops(i) = Me.Controls.Item(i).Top
        Next
        oHeights(numControls) = Me.Height
        oWidths(numControls) = Me.Width
        oLefts(numControls) = Me.Left
        oTops(numControls) = Me.Top

        ' numControls is reused and from here on holds the tab control's child count. The same
        ' layout applies, with the tab control's own geometry in the last slot.
        numControls = TabControl1.Controls.Count
        ReDim toHeights(numControls)
        ReDim toWidths(numControls)
        ReDim toTops(numControls)
        ReDim toLefts(numControls)
        For i = 0 To numControls - 1
            toHeights(i) = TabControl1.Controls.Item(i).Height
            toWidths(i) = TabControl1.Controls.Item(i).Width
            toLefts(i) = TabControl1.Controls.Item(i).Left
            toTops(i) = TabControl1.Controls.Item(i).Top
        Next
        toHeights(numControls) = TabControl1.Height
        toWidths(numControls) = TabControl1.Width
        toLefts(numControls) = TabControl1.Left
        toTops(numControls) = TabControl1.Top

        'the new controls added in individual item tabs
        TabControl1.TabPages.Clear()
        ' The to arrays were filled before the pages were cleared, so they describe the tab pages
        ' as they were when otherinit began.
        TabControl1.TabPages.Insert(0, TabItem)

        'Array of options types.

        ReDim Preserve OptionsRTFs(5)
        ' ReDim Preserve keeps any existing contents while ensuring six slots: the intro box in
        ' slot 0 and five options, each paired with the label at the same index.
        ReDim Preserve OptionsLabels(5)


        OptionsLabels(0) = optionsLabel
        OptionsLabels(1) = OptionsLabel1
        OptionsLabels(2) = OptionsLabel2
        OptionsLabels(3) = OptionsLabel3
        OptionsLabels(4) = OptionsLabel4
        OptionsLabels(5) = OptionsLabel5

        OptionsRTFs(0) = optionsIntroRTF
        OptionsRTFs(1) = optionsRTF1
        OptionsRTFs(2) = optionsRTF2
        OptionsRTFs(3) = optionsRTF3
        OptionsRTFs(4) = optionsRTF4
        OptionsRTFs(5) = optionsRTF5

        OptionsTypeParamCombo.Items.Clear()
        For i = 6 To 26
            ' Each entry pairs a count with its letter, Chr(64 + i) being the i-th capital letter:
            ' 6 gives "6 F" and 26 gives "26 Z".
            OptionsTypeParamCombo.Items.Add(i & " " & Chr(64 + i))
        Next

        'Array of A-type options.

        ReDim Preserve AtypeOptionsRTFs(2)
        ReDim Preserve AtypeOptionsLabels(2)

        AtypeOptionsLabels(0) = ATypeOptionsLabel
        AtypeOptionsLabels(1) = ATypeOptionsLabel1
        AtypeOptionsLabels(2) = ATypeOptionsLabel2

        AtypeOptionsRTFs(0) = ATypeOptionsIntroRTF
        AtypeOptionsRTFs(1) = ATypeOptionsRTF1
        AtypeOptionsRTFs(2) = ATypeOptionsRTF2

        ATypeParamCombo.Items.Clear()
        For i = 3 To 5
            ' A-type offers 3 to 5, listed as "3 C" to "5 E".
            ATypeParamCombo.Items.Add(i & " " & Chr(64 + i))
        Next

        'Array of R-type options.

        ReDim Preserve RtypeOptionsRTFs(5)
        ReDim Preserve RtypeOptionsLabels(5)


        RtypeOptionsLabels(0) = RTypeOptionsLabel
        RtypeOptionsLabels(1) = RTypeOptionsLabel1
        RtypeOptionsLabels(2) = RTypeOptionsLabel2
        RtypeOptionsLabels(3) = RTypeOptionsLabel3
        RtypeOptionsLabels(4) = RTypeOptionsLabel4
        RtypeOptionsLabels(5) = RTypeOptionsLabel5

        RtypeOptionsRTFs(0) = RTypeOptionsIntroRTF
        RtypeOptionsRTFs(1) = RTypeOptionsRTF1
        RtypeOptionsRTFs(2) = RTypeOptionsRTF2
        RtypeOptionsRTFs(3) = RTypeOptionsRTF3
        RtypeOptionsRTFs(4) = RTypeOptionsRTF4
        RtypeOptionsRTFs(5) = RTypeOptionsRTF5

        RTypeParamCombo.Items.Clear()
        For i = 5 To 26
            ' R-type offers 5 to 26, listed as "5 E" to "26 Z".
            RTypeParamCombo.Items.Add(i & " " & Chr(64 + i))
        Next
        Exit Sub
Err_Hand:
888:    MsgBox("Initialise: " + Err.Description)

    End Sub

End Class
