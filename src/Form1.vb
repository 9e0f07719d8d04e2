' Declares the controls and the state fields of a Windows Forms window, as one part of a partial
' class that inherits Form. Controls are declared WithEvents, so methods of this class can bind to
' their events through Handles clauses. The other fields hold integers, strings, flags, unsized
' arrays and drawing objects for the rest of the class to use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend gives access to other code in the same assembly, and WithEvents lets a Handles clause
    ''' attach to the control's events. A WithEvents field is Nothing until a control is assigned to
    ''' it.
    ''' </summary>
    Friend WithEvents RTypeOptionsLabel4 As Label
    Friend WithEvents RTypeOptionsLabel5 As Label
    Friend WithEvents RTypeOptionsLabel1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ATypeParamCombo As ComboBox
    Friend WithEvents RTypeParamCombo As ComboBox
    Friend WithEvents itemLabel As Label
    Friend WithEvents ViewMinusButton As Button
    Friend WithEvents TabScenarioB As TabPage
    Friend WithEvents linkedScenarioLabel As Label
    Friend WithEvents linkedScenarioRTF As RichTextBox
    Friend WithEvents scenarioLabel As Label
    Friend WithEvents importTemplateButton As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents ATypeAnswerList As ListBox
    Friend WithEvents RtypeAnswerList As ListBox
    Friend WithEvents importScenario As Button
    Friend WithEvents importOptions As Button
    Friend WithEvents TabPicture As TabPage
    Friend WithEvents pictureRTF As RichTextBox
    Friend WithEvents removePicButton As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents uploadButton As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents enlargeButton As Button
    Friend WithEvents sortCmd As Button
    Friend WithEvents AtypeSortButton As Button
    Friend WithEvents RtypeSortButton As Button
    Friend WithEvents TabEssayAnswer As TabPage
    Friend WithEvents EALabel2 As Label
    Friend WithEvents uploadAnswerButton As Button
    Friend WithEvents EALabel As Label
    Friend WithEvents studAnswerRTF As RichTextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents clearAOptionsSetButton As Button
    Friend WithEvents clearROptionsSetButton As Button
    Friend WithEvents TabReview As TabPage
    Friend WithEvents leadInCombo As ComboBox
    Friend WithEvents reviewText As TextBox

    ''' <summary>
    ''' Every array on this line is declared without bounds, so each is Nothing until it is sized or
    ''' assigned, and indexing it before that throws.
    ''' </summary>
    Private labels() As System.Windows.Forms.Label, RtypeOptionsRTFs() As System.Windows.Forms.RichTextBox, RtypeOptionsLabels() As System.Windows.Forms.Label, AtypeOptionsRTFs() As System.Windows.Forms.RichTextBox, AtypeOptionsLabels() As System.Windows.Forms.Label, OptionsRTFs() As System.Windows.Forms.RichTextBox, OptionsLabels() As System.Windows.Forms.Label
    Private itemID, scenarioID, optionsID As Integer
    Private correctAnswer As String
    Private oTypeParameter As Integer
    Private typeParameter As Int16
    Private typeID As Int16
    Private genericTypeID As Integer
    Private optionsAnswerPText As String
    Private oRTFHeight, oControlHeight As Integer
    Private pointer As Integer
    ''' <summary>
    ''' Each of these groups has four arrays that are declared together but sized separately, so
    ''' their lengths are not tied to each other.
    ''' </summary>
    Private oHeights(), oWidths(), oTops(), oLefts() As Integer
    Private toHeights(), toWidths(), toTops(), toLefts() As Integer
    Private numControls As Integer
    Private owidth As Integer
    Private _originalHeight As Integer
    Private edit As Boolean
    ''' <summary>
    ''' At class level a Dim field is Private, the same as the Private fields above.
    ''' </summary>
    Dim x As Integer
    Dim Y As Integer
    Dim unitx As Single
    Dim unity As Single
    Dim _currentIndex2, _optionIndex As Integer
    Dim topMargin As Long
    Dim leftMargin As Long
    Dim graphType As Integer
    ''' <summary>
    ''' These Single arrays are declared without bounds and stay Nothing until the class sizes them.
    ''' </summary>
    Private aParams() As Single, bParams() As Single, cParams() As Single
    Private itemIDs() As Integer, graphTypes() As Integer, notus() As Integer
    Private currentIndex As Integer
    ''' <summary>
    ''' Neither the bitmap nor the graphics object is created here, so both stay Nothing until they
    ''' are assigned.
    ''' </summary>
    Dim bit As Bitmap
    Dim g As Graphics

End Class
