Module commonModule


    ' These are nothing to do with DataNav
    Public maxFontSize As Integer = 14
    Public minFontSize As Integer = 8
    Public defaultFontSize As Integer '9th Sept 2011
    Public defaultFontName As String
    Public defaultFont As Font
    Public bColor As Integer = -16256
    Public urls() As String
    ' Item types.  Used in most modules
    Public xType As Short = 0 ' Explanation
    Public aType As Short = 1 ' Long answer
    Public kType As Short = 2 ' Column answer (In Desktop emulator, Fill-in and column answers are stored in aItems array
    Public aType6 As Short = 3 ' Variation
    Public rType As Short = 4 ' Random - not used in the same way as it was in old applet and has been replaced; The old variation type is the new random answer - i.e raType
    Public rPickN As Short = 5 ' PickN getting random answer e.g. rType 5
    Public shortAnswer As Short = 6 '  Short answer rType 6
    Public mXType As Short = 7    ' TNA MCQ explanation
    Public aPickN As Short = 8 ' Multiple intelligent pick n timed items
    Public shortAnswerNumeric As Short = 9 ' Short answer Numeric 9
    ' Constants used when generating html for printing
    Public gXType As Short = 0 ' Explanation
    Public gAType As Short = 1 ' Long answer
    Public gKType As Short = 2 ' Column answer (In Desktop emulator, Fill-in and column answers are stored in aItems array
    Public gAType6 As Short = 3 ' Variation
    Public gRType As Short = 4 ' Random - not used in the same way as it was in old applet and has been replaced; The old variation type is the new random answer - i.e raType
    Public gRPickN As Short = 5 ' PickN getting random answer e.g. rType 5
    Public gEssay As Short = 6
    Public gMXType As Short = 7
    Public gAPickN As Short = 8 ' Multiple intelligent pick n timed items
    Public gSNumeric As Short = 9 ' Short answer Numeric 9
    Public essayAnswers() As String
    Public viewSize As Integer = 0     'Current view size of left panel (Minimum: 1, Normal: 0, Maximum: 2)
    Public questions() As String 'Normally holds the question number but can hold extra data for Guess where  we may want to edit links later (not sure if this is used).
    Public essayAnswerLengths() As Integer
    Public RtfBoxes() As RichTextBox '22nd March 2012 we are keeping track of the rtf in focus so that font will apply to the entire selection
    Public onfocusRTF As RichTextBox     '22nd March 2012 this should always be set to the rtf in focus
    Public printObject As New ClassData.classPrint   '15/5/2014 Shifted printObject here so that it is not unloaded when valiantPrint is unloaded
    Public currentPage As String = ""       '15/5/2014 Used by destroyObjects module when closing all forms
    Public previousPage As String = ""     '15/5/2014 Used by destroyObjects module when closing all forms
    Public params() As String
End Module
