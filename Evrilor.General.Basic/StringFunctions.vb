Option Explicit On
Imports Evrilor.General.Basic.My.Resources

''' <summary>
''' Enhanced StringFunctions
''' </summary>
''' <remarks>
''' </remarks>
Public Class StringFunctions

#Region "Class specific private declarations"

#End Region

#Region "Class public methods"
    ''' <summary>
    ''' Provides the string between ':' signs in a string composition
    ''' </summary>
    ''' <param name="Text">Text to be searched in</param>
    ''' <param name="Position">Position that is to be taken as return value</param>
    ''' <param name="Separator">Separator char to be used</param>
    ''' <returns>string or nothing in case of wrong position</returns>
    ''' <remarks>searches and returns the string between two : separators
    ''' </remarks>
    Public Function GetString(ByVal Text As String, _
     Optional ByVal Position As Long = 1, Optional ByVal Separator As String = ":") As String

        ' Fields are numbered from 1. Position 0 or below becomes 1, and a separator that is not
        ' exactly one character becomes ":". Empty text, or a Position past the last field, gives
        ' Nothing: "a:b:c" gives "b" at 2 and Nothing at 4. An empty field, such as position 2 of
        ' "a::c", gives "", which VB compares equal to Nothing.
        Dim llngCounter As Long = 0
        Dim lint_Counter As Long
        Dim lint_StringLength As Long
        Dim lintStringPosition As Long

        'in case of invalid position automatically the first string is returned
        If Position <= 0 Then
            position = 1
        End If
        'checking if a valid sepatator is given
        If Len(separator) = 0 Or Len(separator) > 1 Then
            Separator = ":"
        End If

        lint_StringLength = Len(text)
        If lint_StringLength = 0 Then
            Return (Nothing)
        End If

        For lint_Counter = 1 To position
            lintStringPosition = llngCounter + 1
            llngCounter = lintStringPosition
            ' The scan stops on the separator or one character past the end. Mid returns "" at
            ' that point rather than failing, so the non-short-circuit And needs no extra guard.
            Do While Not Mid(text, CInt(llngCounter), 1) = separator And Not _
             llngCounter - 1 = lint_StringLength
                llngCounter = llngCounter + 1
            Loop
            If llngCounter > lint_StringLength Then
                Exit For
            End If
        Next
        'if here the data is successfully obtained, we provide a valid return value
        GetString = Mid(text, lintStringPosition, _
         CInt(llngCounter - lintStringPosition))
        'check if the required position was out of bounds, then we will provide an empty string.
        If position > lint_Counter Then
            ' A full loop leaves the counter at Position + 1, while Exit For leaves it at the
            ' field where the text ran out. A larger Position therefore names a field that does
            ' not exist.
            GetString = Nothing
        End If
    End Function

    ''' <summary>
    ''' function is looking for data in a Setpoint string and returns data
    ''' </summary>
    ''' <param name="Text">Text to be searched in</param>
    ''' <param name="Position">Position that is to be taken as return value</param>
    ''' <param name="Separator">Separator char to be used</param>
    ''' <returns>string or nothing in case of wrong position</returns>
    ''' <remarks></remarks>
    Function GetSetPnts(ByVal Text As String, Optional ByVal Position As Long = 1, _
     Optional ByVal Separator As String = ":") As String

        ' Empty text gives Nothing. Position is compared with a counter that starts at 0, so it is
        ' zero-based here, unlike GetString. Fields are always split at commas, and only numbers 0
        ' to 5 are matched.
        Dim LngStringLength As Long
        Dim lngCounterLastPos As Long
        Dim lngPntNo As Short
        Dim lngLastPos As Long
        Dim lngFoundPos As Long

        LngStringLength = Len(text)
        If LngStringLength = 0 Then
            Return (Nothing)
        End If

        'handling setpoint string separate

        lngCounterLastPos = 0
        lngPntNo = 0

        Do Until lngPntNo > 5
            lngFoundPos = InStr(CInt(lngCounterLastPos + 1), text, ",", CompareMethod.Text)
            lngLastPos = lngFoundPos
            If lngLastPos = 0 Then
                lngLastPos = Math.Max(Len(text), lngCounterLastPos) + 1
            End If

            Select Case lngPntNo
                Case 0
                    GetSetPnts = Mid(text, lngCounterLastPos + 1, lngLastPos - lngCounterLastPos - 1)
                    If lngPntNo = position Then
                        Exit Function
                    End If
                Case 1
                    GetSetPnts = Mid(text, lngCounterLastPos + 1, lngLastPos - lngCounterLastPos - 1)
                    If lngPntNo = position Then
                        Exit Function
                    End If
                Case 2
                    GetSetPnts = Mid(text, lngCounterLastPos + 1, lngLastPos - lngCounterLastPos - 1)
                    If lngPntNo = position Then
                        Exit Function
                    End If
                Case 3
                    GetSetPnts = Mid(text, lngCounterLastPos + 1, lngLastPos - lngCounterLastPos - 1)
                    If lngPntNo = position Then
                        Exit Function
                    End If
                Case 4
                    GetSetPnts = Mid(text, lngCounterLastPos + 1, lngLastPos - lngCounterLastPos - 1)
                    If lngPntNo = position Then
                        Exit Function
                    End If
                Case 5
                    GetSetPnts = Mid(text, lngCounterLastPos + 1, lngLastPos)
                    If lngPntNo = position Then
                        Exit Function
                    End If
            End Select
            lngCounterLastPos = lngLastPos
            lngFoundPos = 0
            lngPntNo = lngPntNo + 1
        Loop

        GetSetPnts = Mid(text, lngCounterLastPos + 1, lngLastPos)

    End Function

    ''' <summary>
    ''' Provides the string between ':' signs in a string composition, beginning at the end of the string
    ''' </summary>
    ''' <param name="Text">Text to be searched in</param>
    ''' <param name="Position">Position that is to be taken as return value</param>
    ''' <param name="Separator">Separator char to be used</param>
    ''' <returns>string or nothing in case of wrong position</returns>
    ''' <remarks>returns the string between two ':' separators, starting at the end
    '''</remarks>
    Public Function GetStringFromBack(ByVal Text As String, Optional ByVal Position As Long = 1, _
     Optional ByVal Separator As String = ":") As String
        ' Same rules as GetString, counting fields from the end. "archive.tar.gz" with "." gives
        ' "gz" at 1, "tar" at 2, "archive" at 3 and Nothing at 4. Text without the separator gives
        ' the whole text at 1.
        Dim lint_CharPosition As Long
        Dim lint_Counter As Long
        Dim lint_StringLength As Long
        Dim lintStringPosition As Long
        'in case of invalid position automatically the first string is returned
        If Position <= 0 Then
            position = 1
        End If
        'checking if a valid sepatator is given
        If Len(separator) = 0 Or Len(separator) > 1 Then
            Separator = ":"
        End If

        'checking for the end of the string in order to 
        'have the exact position for this case if the separator is still there
        lint_StringLength = Len(text)
        If lint_StringLength = 0 Then
            Return (Nothing)
        End If

        'Starting at the end of the string
        lint_CharPosition = lint_StringLength + 1
        For lint_Counter = 1 To position
            lintStringPosition = lint_CharPosition - 1
            lint_CharPosition = lintStringPosition
            While Not lint_CharPosition = 0 AndAlso Not _
                    Mid(text, CInt(lint_CharPosition), 1) = separator
                lint_CharPosition = lint_CharPosition - 1
                If lint_CharPosition < 1 Then
                    ' Mid throws on a start of 0, so the jump leaves the loop here, and the
                    ' condition tests the position before it calls Mid: a text that starts with
                    ' the separator comes to position 0 for its leading empty field.
                    GoTo 35
                End If
            End While
35:     If lint_CharPosition < 1 Then
                Exit For
            End If
            'if here the data is successfully obtained, we provide a valid return value
        Next
        GetStringFromBack = Mid(text, CInt(lint_CharPosition + 1), CInt(lintStringPosition - lint_CharPosition))
        'check if the required position was out of bounds, then we will provide an empty string.
        If position > lint_Counter Then
            GetStringFromBack = Nothing
        End If
    End Function

    ''' <summary>
    ''' checks if a file path is correctly terminated with a path separator
    ''' </summary>
    ''' <param name="Path">Path to be checked</param>
    ''' <returns>path with separator, string<remarks>
    ''' </remarks></returns>
    Function NormPath(ByVal Path As String) As String

        ' Appends "\" only when it is missing, so repeated calls change nothing further. An empty
        ' or Nothing path becomes "\".
        Dim strNormPath As String = Nothing

        If Microsoft.VisualBasic.Right$(Path, 1) <> "\" Then
            strNormPath = Path + "\"
        Else
            strNormPath = Path
        End If
        NormPath = strNormPath

    End Function

    ''' <summary>
    ''' parses a string for Placeholder (%) and subsitutes it with another expression from
    ''' a provided array. Each occurence of a placeholder is replaced then by the
    ''' corresponding string in the array by order of occurence.
    ''' </summary>
    ''' <param name="PlaceHolderString">String containing %-placeholder(s) for replacement</param>
    ''' <param name="PlaceHolders">String or array of String containing expressions to replace the %-placeholder with</param>
    ''' <returns>String with the replaced placeholders</returns>
    ''' <remarks>To use a %-sign as a component of the string, write it double ".. wel%%.." to avoid 
    ''' confusion with placeholders
    ''' </remarks>
    Function PlaceHolder(ByVal PlaceHolderString As String, _
     ByVal ParamArray PlaceHolders() As Object) As String
        ' Each argument, in order, replaces the first unescaped "%n", where n is its 1-based
        ' index; "%%" stands for a literal "%". PlaceHolder("%1 is 50%% of %2", "x", "y") gives "x
        ' is 50% of y". Empty or Nothing input has length 0 and is returned unchanged.
        Dim lintPercentPos As Integer
        Dim lintFirstPercentPos As Integer
        Dim lintSeekReference As Integer
        Dim lintPlaceHolderNumber As Long
        Dim varElement As Object
        Dim strLine As String
        Dim lstrTag As String

        'init
        strLine = PlaceHolderString

        'immediate return if no string parsed
        If Microsoft.VisualBasic.Len(strLine) Then

            'parsing parameters for %-signs, starting by 1
            lintPlaceHolderNumber = 1
            For Each varElement In PlaceHolders 'run through the array
                'starting search position in the string after the 
                'previous %-sign, starting at position 1
                lintSeekReference = 1
                Do
                    'search for the next apearence of "%n" after the 
                    'respective start search position (starting position = 1)
                    lstrTag = "%" & LTrim(Str(lintPlaceHolderNumber))
                    lintPercentPos = InStr(lintSeekReference, strLine, lstrTag)
                    ' A missing "%n" ends the whole substitution, so later arguments are not
                    ' applied even if their placeholders exist.
                    If lintPercentPos = 0 Then Exit For 'nothing found --> stop replacing
                    'it may be that a %n appears but it is preceded by a %, so
                    'this is not t then a placeholder than a literal %
                    'which means that the code is in doubt whether a % within a string may
                    'be a placeholder or not. What it does is to check if an odd
                    'bunch of % is giving (like %%123 or %%%). To find this out,
                    'we search for "empty" %-signs and remove them in pairs. If in
                    'the end, a placeholder can't be removed, it means that this
                    'one does not represent a %n literal, it may be a % as part
                    'a of a string, but not enough to be recognised as a placeholder,
                    'which will be removed at the end.

                    'now we go backwards from this %n and look for the first occurence of %
                    'Searching begins at the place where the prev %n was found
                    '(which is after a pair of % if there were any or the string beginning)
                    lintFirstPercentPos = lintPercentPos
                    ' Counts the run of "%" directly before the match; an even count means they
                    ' all pair off as literals. For example, "%%1" with "x" has one, so it is
                    ' skipped and later becomes the literal "%1". "%%%1" has two and gives "%x".
                    Do While lintFirstPercentPos > 1
                        'if there are preceeding % then decrement the loop-end
                        'to find empty % signs
                        If Not Mid(strLine, lintFirstPercentPos - 1, 1) = "%" Then
                            Exit Do
                        End If
                        lintFirstPercentPos = lintFirstPercentPos - 1
                    Loop
                    'we now came back to the place where a pair or non-pair
                    'of % signs start.
                    '...we will check below if the found part happens to be
                    'a literal % within the string library.other wise the place
                    'holder will be replaced
                    If ((lintPercentPos - lintFirstPercentPos) Mod 2) = 0 And _
                     Not (Microsoft.VisualBasic.Mid$(strLine, lintPercentPos + Len(lstrTag), 1) Like "#") Then
                        'replacing PlaceHolder
                        strLine = Microsoft.VisualBasic.Left$(strLine, lintPercentPos - 1) & _
                         varElement & Microsoft.VisualBasic.Mid$(strLine, lintPercentPos + Len(lstrTag))
                        Exit Do
                    Else
                        'there is not a pair of preceding %-signs, so 
                        'the substitution string will be searched for after the
                        'occurance of %n
                        lintSeekReference = lintPercentPos + Len(lstrTag)
                    End If
                Loop
                lintPlaceHolderNumber = lintPlaceHolderNumber + 1
            Next varElement

            'here the rest of possible combination of % ending up
            'with literal % signs that should be part of the string have to be handled
            lintSeekReference = 1
            ' Collapsing runs after substitution, so a "%%" inside an inserted value is also
            ' reduced to "%".
            Do
                lintPercentPos = InStr(lintSeekReference, strLine, "%%")
                If lintPercentPos = 0 Then Exit Do
                'remove one of the %-pair
                strLine = Microsoft.VisualBasic.Left$(strLine, lintPercentPos - 1) & "%" & _
                           Microsoft.VisualBasic.Mid$(strLine, lintPercentPos + 2)
                ' Resuming just after the kept "%" stops it from pairing again, so "%%%%" becomes
                ' "%%", not "%".
                lintSeekReference = lintPercentPos + 1

            Loop

        End If

        PlaceHolder = strLine

    End Function

    ''' <summary>
    ''' provides a LeftFilled String
    ''' </summary>
    ''' <param name="Text">Text to be left filled</param>
    ''' <param name="Character">Character to be used for filling</param>
    ''' <param name="Length">Length of the string to be filled</param>
    ''' <returns>LeftFilled String if succesful, otherwise origianl string</returns>
    ''' <remarks>
    ''' </remarks>
    Public Function LeftFill(ByVal Text As String, ByVal Character As String, _
     ByVal Length As Integer) As String

        ' Text comes back unchanged when the fill character is not exactly one character, or when
        ' Length is not above Len(Text); longer text is never cut. LeftFill("42", "0", 5) gives
        ' "00042".
        Dim lstrWorkString As String

        ' some assertions in order to assure the data is valid before attempting to go on.
        ' if the conditions are not given, the original string with original length is returned
        If Len(character) <> 1 Or Len(text) >= length Or length = 0 Then
            Return (text)
        End If

        ' data seems to be valid...now processing

        'Put length fill characters into "work string" as base for the filling
        lstrWorkString = New String(CChar(character), length)

        ' fill characters from the left and fill with the actual data
        LeftFill = Microsoft.VisualBasic.Left(lstrWorkString, _
            length - Len(text)) + text

    End Function

    ''' <summary>
    ''' provides a RightFilled String
    ''' </summary>
    ''' <param name="Text">Text to be left filled</param>
    ''' <param name="Character">Character to be used for filling</param>
    ''' <param name="Length">Length of the string to be filled</param>
    ''' <returns>RightFilled String if succesful, otherwise origianl string</returns>
    ''' <remarks>
    ''' </remarks>
    Public Function RightFill(ByVal Text As String, ByVal Character As String, _
     ByVal Length As Integer) As String
        ' Same rules as LeftFill, with the fill added on the right: RightFill("ab", ".", 4) gives
        ' "ab..".
        Dim lstrWorkString As String

        ' some assertions in order to assure the data is valid before attempting to go on.
        ' if the conditions are not given, the original string with original length is returned
        If Len(character) <> 1 Or Len(text) >= length Or length = 0 Then
            Return (text)
        End If

        ' data seems to be valid...now processing

        'Put length fill characters into "work string" as base for the filling
        lstrWorkString = New String(CChar(character), length)

        ' fill text from the left with the actual data and fill with fill characters from the right
        RightFill = text + Microsoft.VisualBasic.Left(lstrWorkString, _
            length - Len(text))

    End Function
#End Region

End Class
