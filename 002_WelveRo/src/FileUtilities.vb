Public Module FileUtilities
    ''' <summary>
    ''' coutns lines in a txt file
    ''' </summary>
    ''' <param name="doc">document to use</param>
    ''' <returns>number of lines in the document</returns>
    Public Function LineCount(ByVal doc As String) As Integer
        ' Counts every line, empty ones included. The file must exist, because OpenRead throws
        ' otherwise.
        Dim txtreader As New System.IO.StreamReader(System.IO.File.OpenRead(doc))
        Do While txtreader.Peek() <> -1
            txtreader.ReadLine()
            LineCount += 1
        Loop
        txtreader.Close()

    End Function
    ''' <summary>
    ''' gets code line count in a code or markup document
    ''' </summary>
    ''' <param name="doc">document to get code lines from</param>
    ''' <param name="countEmpty">count empty lines</param>
    ''' <param name="countComments">count comments</param>
    ''' <param name="countHTML">count HTML fragments or any markup</param>
    ''' <param name="charCount">passed by reference, left unchanged</param>
    ''' <returns>a line count of codes at least</returns>
    Public Function CodeLineCount(ByVal doc As String, _
                                  Optional ByVal countEmpty As Boolean = False, _
                                Optional ByVal countComments As Boolean = True, _
                                Optional ByVal countHTML As Boolean = True, _
                                Optional ByRef charCount As Integer = 0) _
                             As Integer
        ' looping vars
        Dim cntCode, cntChar As Integer
        ' if doc does not exist get out of this
        If Not IO.File.Exists(doc) Then Return 0

        'others
        Dim blockCommentOn, countline As Boolean ' declares if counting or not
        Dim txtreader As New System.IO.StreamReader(System.IO.File.OpenRead(doc)) ' used for reading the docment
        Dim extension, line As String ' extension, line record
        Dim lineComments() As String 'comments for line blocks without starting or ending characters eg //
        Dim blockComentStart As String ' comment block start eg /*
        Dim blockCommentEnd As String ' comment block end eg */
        Dim xmlcheck As Boolean = True ' used to see if a cehcking of comments is required
        'fixes the extension
        extension = IO.Path.GetExtension(doc)
        ' GetExtension gives ".VB" and FixExtension turns it into "vb" to match the cases below. A
        ' file with no extension stays empty and falls to Case Else.
        StringUtilities.FixExtension(extension)
        'set the default mode
        blockCommentOn = False

        'predefine array
        ReDim lineComments(0)

        ' here lies the language switch to be tested
        Select Case extension
            Case "asp", "vb", "vbs", "wsh", "vba", "aspx"
                ' ReDim without Preserve makes a new two-slot array, so both markers are set after
                ' it.
                ReDim lineComments(1)
                lineComments(0) = "'"
                lineComments(1) = "REM"
            Case "c", "cpp", "css", "js", "cs"
                lineComments(0) = "/"
                blockComentStart = "/*"
                blockCommentEnd = "*/"
            Case "html", "htm", "xml"
                blockComentStart = "<!--"
                blockCommentEnd = "-->"
                ' Markup has only block comments, so the line-comment check is turned off.
                xmlcheck = False
            Case "asm"
                lineComments(0) = ";"
            Case Else
                ' With an empty array CheckLineComments always returns False. blockComentStart
                ' stays Nothing, which VB compares equal to String.Empty, so block checks are
                ' skipped too.
                ReDim lineComments(-1)
        End Select

        ' loop through file
        Do While txtreader.Peek() <> -1
            countline = True
            ' Lines are trimmed, so a line of only spaces counts as empty.
            line = txtreader.ReadLine.Trim


            ' Comments are looked for only when they are excluded. With countComments True, every
            ' line except empty ones is counted.
            If Not countComments Then
                ' checks block comments if available for the script
                If line <> String.Empty AndAlso blockComentStart <> String.Empty Then
                    ' if block comment was on and block comment end is found
                    If blockCommentOn Then
                        ' The closing line is dropped here, because blockCommentOn is already
                        ' False by the time it is tested below.
                        If (line.IndexOf(blockCommentEnd) > -1) Then
                            blockCommentOn = False
                            countline = False
                        End If
                    Else
                        ' block coment is not on so lets see if it starts now
                        If (line.IndexOf(blockComentStart) > -1) Then
                            blockCommentOn = True
                            ' A block that opens and closes on the same line leaves the mode off,
                            ' and that line is then judged only by the line-comment check.
                            blockCommentOn = Not (line.IndexOf(blockCommentEnd) > -1)
                        End If
                    End If
                End If

                If blockCommentOn Then
                    ' if block comment is on then don't count the line
                    countline = False
                Else
                    ' if not on block comment than let;s see if xmlchecking is true and if this line is a comment line
                    ' if it is then do not count it
                    If xmlcheck AndAlso CheckLineComments(line, lineComments) Then
                        countline = False

                    End If
                End If
            End If

            If Not countEmpty AndAlso line = String.Empty Then
                countline = False
            End If


            cntChar += 1
            If countline Then
                cntCode += 1
            End If
        Loop
        txtreader.Close()
        ' line coutn returned
        Return cntCode
    End Function
    ''' <summary>
    ''' checks if a line is a comment line but without block comment start and end
    ''' </summary>
    ''' <param name="line">the line on which to perform the chck</param>
    ''' <param name="comments">the comments to chek the line against</param>
    ''' <returns>true if the line is a comment line</returns>
    Public Function CheckLineComments(ByVal line As String, _
                                       ByVal comments() As String) As Boolean
        ' if empty do not add it
        If line Is Nothing Or line = String.Empty Or comments.Length < 1 Or comments Is Nothing Then
            ' Empty lines and an empty marker list never count as comment lines.
            Return False
        Else
            ' note we do not trim so the line is perfect
            line = line.TrimStart()
        End If


        For Each commentChecks As String In comments
            ' if line startwith any comment then do not add this line
            If line.StartsWith(commentChecks) Then
                Return True
            End If
        Next
        Return False
    End Function

End Module
