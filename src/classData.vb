Public Class ClassData

    Public Class classPrint
        Public headingHeight As Integer
        Public heightAvailable As Integer '21st Jan 2010
        Public pageHeading As String '21st Jan 2010
        Public columnNumber As Integer '21st Jan 2010
        Public linesLeft As Single '21st Jan 2010
        Public newType As Boolean = False
        Public numberColumns As Integer
        Public fontType As Integer '1 or 2
        Public cFontsize As Integer 'Smaller version of Font size
        Public targetLangFont As Integer '0 for default, Index of rtf font for target language fonts
        Public Fontsize As Integer
        Public newColumn As Boolean 'New column for print
        Public fBegin As Boolean
        Public shortPage As Boolean
        Public intLinesPerRow As Integer 'Number of lines available on this page.
        Public questionNumber As Integer
        Public nSScenario As Integer 'This temporary variable lets us tell if a scenario has been suppressed in a two column print.
        Public nSOptions As Integer
        Public noLeadIn As Integer 'Set to one if the text is not to be printed
        Public previousItemType As Integer 'Type of layout of previous item printed as, 1 heading,prose, picture, 2 answerspace, 3 random answer, 4 columnar answer, 5 mcq answer, 6 matching answer
        Public linesOfPicture As Integer 'Rather than using picture box we will simply try to estimate the height of a picture
        Public itemIDstring As String
        Public strORepeat As String
        Public strSRepeat As String
        Public heightAdj As Single
        Public currentheightAdj As Single
        Public fontTable As String = "\ansi\ansicpg1252\deff0\deflang1033{\fonttbl"
        Public fonts() As String
        Public fontNames() As String
        Public colors() As String
        Public colorTable As String = "{\colortbl;\red0\green0\blue0;\red255\green0\blue0;\red0\green128\blue0;\red0\green0\blue255;"

        Public Sub getHeader()
            Dim i As Integer
            For i = 0 To UBound(fonts)
                fontTable &= fonts(i)
            Next i
            fontTable &= "}"
            For i = 4 To UBound(colors)
                colorTable &= colors(i) & ";"
            Next i
            colorTable &= "}"
        End Sub
        Public Sub reset()
            questionNumber = 0
            fontTable = "\ansi\ansicpg1252\deff0\deflang1033{\fonttbl"
            ReDim fonts(2)
            ReDim fontNames(2)
            fonts(0) = "{\f0\fmodern\fprq1 Courier New;}"
            fonts(1) = "{\f1\fnil\fcharset2 Symbol;}"
            fonts(2) = "{\f2\fmodern\fprq2\fcharset134 SimSun;}"
            fontNames(0) = "Courier"
            fontNames(1) = "Symbol"
            fontNames(2) = "SimSun"
            colorTable = "{\colortbl;\red0\green0\blue0;\red255\green0\blue0;\red0\green128\blue0;\red0\green0\blue255;"
            ReDim colors(3)
            colors(0) = "\red0\green0\blue0"
            colors(1) = "\red255\green0\blue0"
            colors(2) = "\red0\green128\blue0"
            colors(3) = "\red0\green0\blue255"
        End Sub

    End Class


End Class
