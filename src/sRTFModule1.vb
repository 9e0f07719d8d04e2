' Validates licence keys, packs text into gzip inside Base64 and unpacks it, and renumbers the RTF
' font and colour references of a document against shared tables held in printObject. decodeString
' is the main path: it optionally calls RTFDecompress, merges the document's font table into
' printObject.fonts and fontNames, then its colour table into printObject.colors, rewrites the \f
' and \cf control words to the shared numbers, and returns only the body from \viewkind onward.
' The printObject arrays only grow, so the numbers a document receives depend on what earlier
' calls added. checkLicense sets the module-wide evaluationCopy flag.
Imports System.IO
Imports System.IO.Compression
Imports System.Text

Module sRTFModule1
    ''' <summary>
    ''' Starts True and is cleared only when checkLicense accepts a non-evaluation key; a rejected
    ''' key leaves it unchanged.
    ''' </summary>
    Public evaluationCopy As Boolean = True
    Public Function checkLicense(ByVal license As String) As Boolean
        Dim fields() As String
        Dim validProductCodes As String
        Dim validStateCodes As String
        Dim productCode As String
        Dim stateCode As String
        Dim validCheck As String
        Dim check1 As Integer
        Dim check2 As Integer
        Dim check3 As Integer
        Dim check4 As Integer
        Dim xtot As Integer
        Dim ytot As Integer

        ' One fixed key is accepted outright and keeps the evaluation flag set.
        If UCase(license) = "SHATIN-9999-9999" Then
            evaluationCopy = True
            checkLicense = True
            Exit Function
        End If

        fields = Split(license, "-")
        ' The key must split on hyphens into exactly three parts (UBound 2).
        If UBound(fields) <> 2 Then
            checkLicense = False
            Exit Function
        End If

        validProductCodes = "SHATIN  TAIWAI SHAMSH TUENMU TSIMSH SAIWAN TAITAM HKKLNT"
        productCode = UCase(fields(0))
        If InStr(validProductCodes, productCode, CompareMethod.Text) = 0 Then
            checkLicense = False
            Exit Function
        End If

        validStateCodes = " axdr bvcx cwty dhgf efbn fdyn ghyu hqsc jydc kexs mwyz ncew pknb qscv rsyu sjjm thjm uuum vaqw wefv xert yjkm zvbn "
        ' Padding the part with spaces on both sides means it can match only a whole
        ' space-delimited code in the list.
        stateCode = " " & LCase(fields(1)) & " "
        If InStr(validStateCodes, stateCode, CompareMethod.Text) = 0 Then
            checkLicense = False
            Exit Function
        End If

        validCheck = fields(2)
        If Len(validCheck) <> 4 Then
            checkLicense = False
            Exit Function
        End If

        ' Val reads each single character, so a digit gives its value and any other character
        ' gives 0.
        check1 = Val(Mid(validCheck, 1, 1))
        check2 = Val(Mid(validCheck, 2, 1))
        check3 = Val(Mid(validCheck, 3, 1))
        check4 = Val(Mid(validCheck, 4, 1))

        xtot = check1 + check2
        ytot = check3 + check4
        ' The key is accepted only when the first two digits sum to 11 or 16 and the last two sum
        ' to 12 or 14.
        If (xtot <> 11 And xtot <> 16) Or (ytot <> 14 And ytot <> 12) Then
            checkLicense = False
            Exit Function
        End If

        evaluationCopy = False
        checkLicense = True

    End Function
    Public Function RTFCompress(ByVal strInput As String) As String

        ' Declare variables
        Dim varByte() As Byte  ' The result Byte array
        Dim memInput As New MemoryStream
        Dim memOutput As New MemoryStream

        ' Validate the input string
        If strInput Is Nothing Then strInput = ""
        ' Nothing is treated as empty text. The text becomes UTF-8 bytes, is gzipped, and is then
        ' Base64-encoded so the result can be held as a string.
        varByte = Encoding.UTF8.GetBytes(strInput)
        memInput = New MemoryStream(varByte)
        memInput.Position = 0

        ' Create the compression stream
        Using memOutput

            ' leaveOpen is True, and disposing the GZipStream writes its final block, so the bytes
            ' are read only after both Using blocks close. MemoryStream.ToArray still works after
            ' disposal.
            Using objZS As New System.IO.Compression.GZipStream(memOutput, IO.Compression.CompressionMode.Compress, True)
                memInput.CopyTo(objZS)

            End Using
        End Using

        ' Return the compressed string
        Return Convert.ToBase64String(memOutput.ToArray())

    End Function

    ''' <summary>
    ''' Reverses RTFCompress: Base64 to bytes, gunzip, then UTF-8 decode. Input that is not valid
    ''' Base64 or not gzip data throws.
    ''' </summary>
    Public Function RTFDecompress(ByVal strInput As String) As String

        ' Declare variables
        Dim varByte() As Byte    ' The result byte array
        Dim memInput As New MemoryStream
        Dim memOutput As New MemoryStream

        ' Decompress the specified string
        varByte = Convert.FromBase64String(strInput)

        ' Set the position in the stream
        memInput = New MemoryStream(varByte)
        memInput.Position = 0

        Using memInput

            ' Create the output stream
            Using memOutput
                Using gzDStream As New GZipStream(memInput, CompressionMode.Decompress, True)

                    gzDStream.CopyTo(memOutput)

                End Using
            End Using

        End Using

        Return Encoding.UTF8.GetString(memOutput.ToArray())

    End Function

    Public Function decodeString(ByRef stringx As String, ByVal decompress As Integer, Optional ByVal printMode As Integer = 0, Optional ByVal fontChange As Integer = 0) As String
        Dim n As Integer
        Dim m As Integer
        Dim match As Boolean
        Dim fontKey As Integer = 0
        Dim trueFound As Boolean
        Dim fontStart As Integer
        Dim fontStartx As Integer
        Dim fontEnd As Integer
        Dim fontEndx As Integer
        Dim fonts() As String
        Dim matches() As Short
        Dim dones() As Short
        Dim j As Short
        Dim m2 As Short
        Dim fields() As String
        Dim fontXtra As Integer
        Dim fontMissing As Integer
        Dim fontsEnd As Integer
        Dim colorStart As Integer
        Dim colorEnd As Integer
        Dim fields2() As String
        Dim colorKey As Integer
        Dim trueColorFound As Boolean
        Dim trueColor As Integer

        ' A decompress value of 1 means stringx holds RTFCompress output. With printMode 0 the
        ' text is returned without any renumbering.
        If decompress = 1 Then
            decodeString = RTFDecompress(stringx)
        Else
            decodeString = stringx
        End If

        If printMode = 0 Then Exit Function

        fontStart = InStr(decodeString, "{\fonttbl")
        If fontStart > 0 Then
            fontEnd = InStr(fontStart, decodeString, "}}")
        Else
            fontEnd = 0
        End If
        fontStartx = decodeString.IndexOf("{\fonttbl")
        If fontStartx >= 0 Then
            fontEndx = decodeString.IndexOf("}}", fontStartx)
        Else
            fontEndx = -1
        End If

        ' The 0-based IndexOf results drive the rest. The font table is taken to end at the first
        ' "}}" after "{\fonttbl".
        If fontStartx < 0 Or (fontEndx <= fontStartx) Then
            Exit Function
        End If

        ' Cuts "{\fonttbl" through "}}" and splits the entries. For example, "{\fonttbl{\f0\fnil
        ' Arial;}{\f1\fswiss Calibri;}}" gives "{\f0\fnil Arial", "{\f1\fswiss Calibri" and "".
        fonts = Split(Replace(Replace(Mid(decodeString, fontStartx + 1, fontEndx - fontStartx + 2), "{\fonttbl", ""), "}}", "}"), ";}")
        ReDim matches(UBound(fonts))
        ReDim dones(UBound(fonts))
        ' The last piece is whatever follows the final ";}", so it is skipped here and in the
        ' loops below.
        For n = 0 To UBound(fonts) - 1
            matches(n) = -1
        Next
        For n = 0 To UBound(fonts) - 1
            If Len(Trim(fonts(n))) = 0 Then
            Else
                fontStart = fonts(n).IndexOf("\f")
                If fontStart >= 0 Then
                    fontEnd = fonts(n).IndexOf("\", fontStart + 1)
                    If fontEnd >= 0 Then
                        ' For "{\f0\fnil Arial", "\f" is at index 1 and the next backslash is at
                        ' index 4, so Mid(…, 4, 1) gives fontKey 0.
                        fontKey = Val(Mid(fonts(n), fontStart + 3, fontEnd - fontStart - 2))
                        match = False
                        trueFound = False
                        m = 0
                        ' The name is the text after the entry's last backslash, such as "fnil
                        ' Arial". trueFound means the same name is already at the same number. A
                        ' match means the name is at another number, which is recorded in
                        ' matches(n). The search stops at whichever is hit first.
                        Do While Not match And Not trueFound And m <= UBound(printObject.fonts)
                            fields = Split(fonts(n), "\")
                            If fontKey = m And fields(UBound(fields)) = printObject.fontNames(m) Then
                                trueFound = True
                            ElseIf fields(UBound(fields)) = printObject.fontNames(m) Then
                                match = True
                                matches(n) = m
                            End If
                            m += 1
                        Loop
                        ' For an unknown font, the entry is appended to printObject under the next
                        ' free number, and matches(n) points at that number.
                        If Not match And Not trueFound Then
                            ReDim Preserve printObject.fonts(UBound(printObject.fonts) + 1)
                            ReDim Preserve printObject.fontNames(UBound(printObject.fontNames) + 1)
                            fontXtra = UBound(printObject.fonts)
                            ' The entry is renumbered from its own number, fontKey.
                            fonts(n) = Replace(fonts(n), "\f" & fontKey & "\", "\f" & fontXtra & "\")
                            fields = Split(fonts(n), "\")
                            printObject.fontNames(UBound(printObject.fontNames)) = fields(UBound(fields))
                            ' The first "{" belongs to the entry itself and is closed by the ";}"
                            ' added below. Any surplus of inner "{" or "}" is evened out. For
                            ' example, "{\f0{\*\panose 02}Arial" has two "{" and one "}", which
                            ' already balances.
                            fontMissing = Len(fonts(n)) - Len(Replace(fonts(n), "{", "")) - 1
                            fontsEnd = Len(fonts(n)) - Len(Replace(fonts(n), "}", ""))
                            If fontMissing > fontsEnd Then
                                For m = 1 To fontMissing - fontsEnd
                                    fonts(n) &= "}"
                                Next
                            ElseIf fontsEnd > fontMissing Then
                                For m = 1 To fontsEnd - fontMissing
                                    fonts(n) = "{" & fonts(n)
                                Next
                            End If
                            fonts(n) &= ";}"
                            printObject.fonts(UBound(printObject.fonts)) = fonts(n)
                            matches(n) = UBound(printObject.fonts)
                        End If
                    End If
                End If
            End If
        Next
        ' Position j is treated as the document's font number \fj. The trailing space or backslash
        ' in each pattern stops \f1 from also catching \f10. The font table inside the text is
        ' renamed along with the body.
        For j = 0 To UBound(matches) - 1
            m2 = matches(j)
            If matches(j) > -1 And dones(j) < 1 Then
                If m2 < UBound(matches) Then
                    ' If the target number is itself a pending source, its references are first
                    ' marked as \f' so they are not mixed with the ones renamed into it. For
                    ' example, with matches [1,2], \f1 becomes \f'1, then \f0 becomes \f1, and on
                    ' the next pass \f'1 becomes \f2.
                    If matches(m2) > -1 And dones(m2) = 0 Then

                        dones(m2) = -1
                        decodeString = Replace(decodeString, "\f" & m2 & " ", "\f'" & m2 & " ")
                        decodeString = Replace(decodeString, "\f" & m2 & "\", "\f'" & m2 & "\")
                    End If
                End If
                If dones(j) = -1 Then
                    decodeString = Replace(decodeString, "\f'" & j & " ", "\f" & m2 & " ")
                    decodeString = Replace(decodeString, "\f'" & j & "\", "\f" & m2 & "\")
                Else
                    decodeString = Replace(decodeString, "\f" & j & " ", "\f" & m2 & " ")
                    decodeString = Replace(decodeString, "\f" & j & "\", "\f" & m2 & "\")
                End If

            End If
            ' Each entry is marked as done after its pass, whether or not it was renamed.
            dones(j) = 1
        Next
        '************* now start colors:
        colorStart = decodeString.IndexOf("{\colortbl")
        If colorStart > -1 Then
            colorEnd = decodeString.IndexOf("}", colorStart)
        Else
            colorEnd = -1
        End If

        ' Without a colour table, \cf1 is reset to the default colour \cf0.
        If colorStart < 0 Or colorEnd <= colorStart Then
            ' No formatting specified; convert \cf1 to \cf0 in case a default color was set:
            decodeString = Replace(decodeString, "\cf1 ", "\cf0 ")
            decodeString = Replace(decodeString, "\cf1\", "\cf0\")
            colorStart = decodeString.IndexOf("\viewkind")
            If colorStart < 0 Then
                Exit Function
            Else
                ' Mid is 1-based, so this starts exactly at "\viewkind". Everything before it,
                ' including the document's own tables, is dropped, and a new "{" opens the group.
                decodeString = "{" & Mid(decodeString, colorStart + 1)
                Exit Function
            End If
        End If

        ' The length stops one character before the closing "}", which drops the last ";". For
        ' "{\colortbl ;\red255\green0\blue0;}", this leaves the single entry
        ' "\red255\green0\blue0".
        fields2 = Split(Replace(Replace(Mid(decodeString, colorStart + 1, colorEnd - colorStart - 1), " ", ""), "{\colortbl;", ""), ";")
        colorKey = 0
        trueColor = 0
        For n = 0 To UBound(fields2)
            If Len(fields2(n)) = 0 Then
            Else
                ' Entry n is referenced as \cf(n+1), because the removed leading ";" was the
                ' automatic colour 0. Empty entries still take up a number. printObject.colors(m)
                ' likewise stands for \cf(m+1).
                trueColor = n + 1
                match = False
                trueColorFound = False
                m = 0
                Do While Not match And Not trueColorFound And m <= UBound(printObject.colors)
                    If trueColor = (m + 1) And fields2(n) = printObject.colors(m) Then
                        trueColorFound = True
                        colorKey = m + 1
                    ElseIf fields2(n) = printObject.colors(m) Then
                        match = True
                        colorKey = m + 1
                    End If
                    m += 1
                Loop
                If trueColorFound Then
                Else
                    ' Renamed references are marked as \cf' so that a later colour renamed from
                    ' the same number does not sweep them up. The marks go after the loop.
                    If match Then
                        decodeString = Replace(decodeString, "\cf" & trueColor & " ", "\cf'" & colorKey & " ")
                        decodeString = Replace(decodeString, "\cf" & trueColor & "\", "\cf'" & colorKey & "\")
                    Else
                        ReDim Preserve printObject.colors(UBound(printObject.colors) + 1)
                        printObject.colors(UBound(printObject.colors)) = fields2(n)
                        ' A new colour gets number UBound + 1, following the same offset by one.
                        decodeString = Replace(decodeString, "\cf" & trueColor & " ", "\cf'" & (UBound(printObject.colors) + 1) & " ")
                        decodeString = Replace(decodeString, "\cf" & trueColor & "\", "\cf'" & (UBound(printObject.colors) + 1) & "\")
                    End If

                End If
            End If
        Next
        ' All renames are finished, so the \cf' marks go back to plain \cf.
        decodeString = Replace(decodeString, "\cf'", "\cf")

        colorStart = decodeString.IndexOf("\viewkind")
        If colorStart < 0 Then
            Exit Function
        Else
            decodeString = "{" & Mid(decodeString, colorStart + 1)
            Exit Function
        End If


    End Function
    ''' <summary>
    ''' A recursive form of the font renaming. If the destination is still a pending source, it is
    ''' renamed first, so its old references move before the source takes over its number. sourcex
    ''' keeps the original number for the rename after the recursive call.
    ''' </summary>
    Private Sub changeFonts(ByVal source As Short, ByRef decodeString As String, ByRef matches() As Short, ByRef dones() As Short)
        On Error GoTo ErrorHandler
        Dim sourcex As Integer
        Dim dest As Integer
        sourcex = source
        If matches(source) > -1 And dones(source) = 0 Then
            dest = matches(source)
            If dest < UBound(matches) Then
                If matches(dest) > -1 And dones(dest) = 0 Then
                    source = dest
                    changeFonts(source, decodeString, matches, dones)
                End If
            End If
            dones(sourcex) = 1
            source = sourcex
            decodeString = Replace(decodeString, "\f" & source & " ", "\f" & dest & " ")
            decodeString = Replace(decodeString, "\f" & source & "\", "\f" & dest & "\")
        End If
        Exit Sub

' Any error is shown in a message box, and the sub returns without finishing the rename.
ErrorHandler:
        MsgBox("Change fonts:" & System.Reflection.MethodBase.GetCurrentMethod.Name & "::" & Err.Description)

    End Sub
End Module
