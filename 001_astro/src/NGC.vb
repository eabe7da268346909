''' <summary>
''' Decides whether an NGC/IC catalogue object should be displayed, and turns its type code and
''' abbreviated description into readable text. ChkNGCFilter tests magnitude, diameter, type code
''' and the "!" marks in the description against filter settings read from RegGlobals. GetNGCDecodes
''' looks the type code up in NGCTypes. It then splits the description into tokens, keeps numbers
''' and bracketed text, expands known abbreviations from NGCDescriptions, and trims the result. The
''' class keeps no state of its own; both methods depend on the shared globals and tables being
''' loaded first.
''' </summary>
Public Class NGC

    Public Function ChkNGCFilter(ByVal pNGCDesc As String, ByVal pMag As Single, ByVal pDiameter As Single, ByVal pType As String) As Boolean
        ' *******************************************************************************************************************************************************
        ' do we include this object in the display list?
        ' *******************************************************************************************************************************************************

        If RegGlobals.NGCFilterActive = "N" Then
            ' When NGCFilterActive is "N" every object passes, and none of the other settings are
            ' consulted.
            ChkNGCFilter = True
            Exit Function
        End If

        ' Apply magnitude filter
        If pMag = 0 Then
            ' A magnitude of 0 means unknown rather than a real value. It is rejected only when
            ' NGCExcludeUnknownBrightness is set, and otherwise skips the threshold test entirely.
            If RegGlobals.NGCExcludeUnknownBrightness Then
                ChkNGCFilter = False
                Exit Function
            End If
        Else
            ' Direction "L" rejects values below the threshold and any other direction rejects
            ' values above it; a value equal to the threshold passes either way. Example:
            ' threshold 12 with "L" rejects magnitude 10 and keeps 14, and the other direction
            ' does the opposite.
            If RegGlobals.NGCBrightDirection = "L" Then
                ' large to small
                If pMag < RegGlobals.NGCBrightThreshold Then
                    ChkNGCFilter = False
                    Exit Function
                End If
            Else
                ' small to large
                If pMag > RegGlobals.NGCBrightThreshold Then
                    ChkNGCFilter = False
                    Exit Function
                End If
            End If

        End If

        ' Apply size filter
        If pDiameter = 0 Then
            ' A diameter of 0 is likewise unknown and is only rejected when NGCExcludeUnknownSize
            ' is set.
            If RegGlobals.NGCExcludeUnknownSize Then
                ChkNGCFilter = False
                Exit Function
            End If

        Else
            ' Same rule as magnitude: "L" rejects diameters below NGCSizeThreshold, any other
            ' direction rejects those above it, and equality passes.
            If RegGlobals.NGCSizeDirection = "L" Then
                ' large to small
                If pDiameter < RegGlobals.NGCSizeThreshold Then
                    ChkNGCFilter = False
                    Exit Function
                End If

            Else
                ' small to large
                If pDiameter > RegGlobals.NGCSizeThreshold Then
                    ChkNGCFilter = False
                    Exit Function
                End If

            End If
        End If

        ' Both numeric filters have passed here. From now on checks only set False and never exit,
        ' so any one failing check excludes the object and no later check can restore it.
        ChkNGCFilter = True

        ' The match is on the exact code string. "-", "?", "PD" and any code not listed all depend
        ' on NGCExcludeUnknown: such objects are shown only when that setting is True.
        Select Case pType
            Case "-" ' unknown
                If Not RegGlobals.NGCExcludeUnknown Then
                    ChkNGCFilter = False
                End If

            Case "*" ' star
                If Not RegGlobals.NGCStars Then
                    ChkNGCFilter = False
                End If

            Case "***" ' 3 stars
                If Not RegGlobals.NGCStars Then
                    ChkNGCFilter = False
                End If

            Case "*?" ' possible star(s)
                If Not RegGlobals.NGCStars Then
                    ChkNGCFilter = False
                End If

            Case "?" ' unknown
                If Not RegGlobals.NGCExcludeUnknown Then
                    ChkNGCFilter = False
                End If

            Case "AST" ' asterism
                If Not RegGlobals.NGCStars Then
                    ChkNGCFilter = False
                End If

            Case "C+N" ' cluster with nebulosity
                If Not RegGlobals.NGCStars Then
                    ChkNGCFilter = False
                End If

            Case "D*" ' double star
                If Not RegGlobals.NGCStars Then
                    ChkNGCFilter = False
                End If

            Case "D*?" ' double star
                If Not RegGlobals.NGCStars Then
                    ChkNGCFilter = False
                End If

            Case "GB" ' bright nebulosity
                If Not RegGlobals.NGCGlobs Then
                    ChkNGCFilter = False
                End If

            Case "GX" ' galaxy
                If Not RegGlobals.NGCGalaxies Then
                    ChkNGCFilter = False
                End If

            Case "KT" ' knot
                If Not RegGlobals.NGCNebs Then
                    ChkNGCFilter = False
                End If

            Case "NB" ' nebulosity
                If Not RegGlobals.NGCNebs Then
                    ChkNGCFilter = False
                End If

            Case "OC" ' open cluster
                If Not RegGlobals.NGCOpen Then
                    ChkNGCFilter = False
                End If

            Case "PD" ' position doubtful
                If Not RegGlobals.NGCExcludeUnknown Then
                    ChkNGCFilter = False
                End If

            Case "PL" ' plantary nebula
                If Not RegGlobals.NGCPnebs Then
                    ChkNGCFilter = False
                End If


            Case Else
                If Not RegGlobals.NGCExcludeUnknown Then
                    ChkNGCFilter = False
                End If

        End Select

        ' InStr also finds "!" inside "!!" and "!!!", so with NGCRemarkable off, objects marked
        ' with two or three "!" are hidden too, whatever the next two settings say.
        If Not RegGlobals.NGCRemarkable Then
            If InStr(pNGCDesc, "!") > 0 Then
                ChkNGCFilter = False
            End If
        End If

        ' "!!" is likewise found inside "!!!", so this hides both doubly and triply marked
        ' objects.
        If Not RegGlobals.NGCVRemarkable Then
            If InStr(pNGCDesc, "!!") > 0 Then
                ChkNGCFilter = False
            End If
        End If

        If Not RegGlobals.NGCMagnificent Then
            If InStr(pNGCDesc, "!!!") > 0 Then
                ChkNGCFilter = False
            End If
        End If

    End Function

    ''' <summary>
    ''' Both outputs are returned by reference; pTypeDecode is only assigned when a type code
    ''' matches.
    ''' </summary>
    Public Sub GetNGCDecodes(ByVal pTypeCode As String, ByRef pTypeDecode As String, ByVal pDescripCode As String, ByRef pDescripDecode As String)
        ' *******************************************************************************************************************************************************
        ' get the type/descriptin decoding for an NGC/IC object
        ' *******************************************************************************************************************************************************
        Dim ix As Byte
        Dim jx As Byte
        Dim kx As Byte
        Dim found As Boolean
        ' One row per token, up to 101 tokens: column 0 holds the token text and column 1 the
        ' separator written after its decoded text.
        Dim decodes(100, 2) As String
        Dim words() As String
        Dim subwords() As String
        Dim j As Byte
        Dim lastWord As Byte


        ' *******************************************************************************************************************************************************
        ' get type
        ' *******************************************************************************************************************************************************

        ' get TYPE decode

        For ix = 0 To totalNGCType
            ' The loop never exits early, so if a code appears twice the last entry wins. With no
            ' match, pTypeDecode keeps whatever the caller passed in.
            If NGCTypes(ix).code = pTypeCode Then
                pTypeDecode = NGCTypes(ix).Description
            End If
        Next ix


        ' *******************************************************************************************************************************************************
        ' get Description
        ' *******************************************************************************************************************************************************

        ' get decodes for all but last descriptor - separated by spaces
        words = pDescripCode.Split(",")
        pDescripDecode = ""

        ' Captured before any re-split on spaces, so it records whether the original had commas.
        ' Later it chooses ", " or " " as the separator.
        lastWord = UBound(words)

        ' Removes one leading space from each comma-separated part. An empty part, from a
        ' trailing or doubled comma, stays empty.
        If UBound(words) > 0 Then
            For ix = 0 To UBound(words)
                If Left(words(ix), 1) = " " Then words(ix) = Mid(words(ix), 2)
            Next
        End If

        ' A description with no commas is split on spaces instead, using the original string.
        If UBound(words) = 0 Then words = Split(pDescripCode, " ")

        ' A single word is returned unchanged apart from the trailing comma and space trimming at
        ' ok.
        If UBound(words) = 0 Then
            pDescripDecode = words(0)
            GoTo ok
        End If
        j = 0
        For ix = 0 To UBound(words)

            subwords = Split(words(ix), " ")

            ' A comma part with no spaces is one token followed by ", ". A part with several words
            ' becomes one token per word with " " between them, so its comma is not carried over.
            ' Empty words, from repeated spaces or an empty comma part, are skipped.
            If UBound(subwords) = 0 And words(ix) <> "" Then
                ' Example: "pF, pS, R" gives three single-word parts, each with separator ", ".
                ' "vF S R" has no commas, so lastWord is 0 and each word gets " ".
                decodes(j, 0) = words(ix)
                If lastWord = 0 Then
                    decodes(j, 1) = " "
                Else
                    decodes(j, 1) = ", "

                End If
                j += 1

            Else
                For kx = 0 To UBound(subwords)
                    If subwords(kx) <> "" Then
                        decodes(j, 0) = subwords(kx)
                        decodes(j, 1) = " "
                        j += 1
                    End If
                Next kx
            End If

        Next ix

        ' If every part was empty, j stays 0, this loop does not run and the result is empty.
        ' Every token stored is non-empty, so taking its first or last character below does not
        ' fail.
        For jx = 0 To j - 1


            found = False

            ' get number
            If utlIsDigit(decodes(jx, 0).Substring(0, 1)) Then
                pDescripDecode = pDescripDecode & " " & decodes(jx, 0) & " "
                found = True

                ' get number which might possibly relate to a star mag (ie: *11)
            ElseIf decodes(jx, 0).Substring(0, 1) = "*" And Len(decodes(jx, 0)) > 1 Then
                If utlIsDigit(Mid(decodes(jx, 0), 2, 1)) Then
                    pDescripDecode = pDescripDecode & " " & decodes(jx, 0) & " "
                    found = True
                End If

                ' get everything which is attached via brackets, to parent text
            ElseIf decodes(jx, 0).Substring(0, 1) = "(" Or decodes(jx, 0).Substring(decodes(jx, 0).Length - 1, 1) = ")" Or decodes(jx, 0).Substring(decodes(jx, 0).Length - 1, 1) = "?" Then
                pDescripDecode = pDescripDecode & " " & decodes(jx, 0) & " "
                found = True

                ' get mag
            ElseIf decodes(jx, 0).Substring(0, 1) = "M" Then
                If Len(decodes(jx, 0)) > 1 Then
                    If utlIsDigit(Mid(decodes(jx, 0), 2, 1)) Then
                        pDescripDecode = pDescripDecode & " " & decodes(jx, 0) & " "
                        found = True
                    End If
                End If

            End If

            If Not found Then
                Select Case decodes(jx, 0)
                    ' Ordinary words are copied without translation.
                    Case "a", "and", "of", "or", "in", "is", "end", "nebula", "&", "only", "poor", "around", "nebulous", "faintest", "brightest", "stellar", "nearly", "centre", "close", "several", "=", "to", "IC", "fainter", "smaller", "larger" _
                   , "brighter", "train", "no", "descrip", "nonexistent", "only", "faint", "bright", "star", "stars", "suspected", "Dneb", "DNeb", "Dneb;", "with", "line", "slight", "slightly", "like", "makes", "little", "lot" _
                   , "LMC", "SMC", "group", "connected", "about", "wisps", "ring", "than"

                        pDescripDecode = pDescripDecode & " " & decodes(jx, 0) & " "
                        found = True

                    Case "cl", "cl."

                        pDescripDecode = pDescripDecode & " cluster "
                        found = True

                    Case "st", "st;"
                        pDescripDecode = pDescripDecode & " stars "
                        found = True

                    Case "D*"
                        pDescripDecode = pDescripDecode & " Double star "
                        found = True

                    Case "pF"
                        pDescripDecode = pDescripDecode & " Pretty faint, "
                        found = True

                    Case "pB"
                        pDescripDecode = pDescripDecode & " Pretty bright, "
                        found = True

                    Case "pL"
                        pDescripDecode = pDescripDecode & " Pretty large, "
                        found = True

                    Case "pS"
                        pDescripDecode = pDescripDecode & " Pretty small, "
                        found = True

                    ' "s" becomes "south" only before "of". Otherwise found stays False and the
                    ' token goes to the per-character lookup below.
                    Case "s"
                        If jx < j Then
                            If decodes(jx + 1, 0) = "of" Then
                                pDescripDecode = pDescripDecode & " south "
                                found = True
                            End If
                        End If

                    Case Else
                        ' Exact match on the whole token, where the first matching entry wins.
                        For ix = 0 To totalNGCDescrip
                            If NGCDescriptions(ix).code = decodes(jx, 0) Then
                                pDescripDecode = pDescripDecode & NGCDescriptions(ix).meaning
                                If jx < j Then
                                    ' Before "of" or "&" a plain space replaces the token's
                                    ' separator so the phrase runs on. For the last token, slot jx
                                    ' + 1 was never filled and matches neither word.
                                    Select Case decodes(jx + 1, 0)
                                        Case "of", "&"
                                            pDescripDecode = pDescripDecode & " "
                                        Case Else
                                            pDescripDecode = pDescripDecode & decodes(jx, 1)
                                    End Select
                                End If
                                found = True
                                Exit For
                            End If
                        Next ix

                End Select
            End If

            If Not found Then
                ' Each character is looked up separately, and the first table entry equal to it is
                ' used. Exit For leaves only the inner table loop, so scanning goes on with the
                ' next character. If at least one character matched, characters with no entry are
                ' dropped.
                For kx = 1 To Len(decodes(jx, 0))
                    For ix = 0 To totalNGCDescrip
                        If NGCDescriptions(ix).code = Mid(decodes(jx, 0), kx, 1) Then
                            Select Case NGCDescriptions(ix).code
                                Case "l"

                                    ' "l" directly followed by "b" reads as "little", otherwise
                                    ' "long". The following "b" is still looked up on its own at
                                    ' the next character.
                                    If Mid(decodes(jx, 0), kx + 1, 1) = "b" Then
                                        pDescripDecode = pDescripDecode & " little "
                                    Else
                                        pDescripDecode = pDescripDecode & " long "
                                    End If
                                Case Else
                                    pDescripDecode = pDescripDecode & NGCDescriptions(ix).meaning & " "
                            End Select
                            found = True
                            Exit For
                        End If

                    Next ix
                Next kx
                If found Then
                    ' The token's separator is added once, after all of its characters.
                    pDescripDecode = pDescripDecode & decodes(jx, 1)
                End If
            End If


            ' Unrecognised tokens are copied as they are, followed by their separator.
            If Not found Then pDescripDecode = pDescripDecode & decodes(jx, 0) & decodes(jx, 1)

        Next jx

        GoTo ok

STrim:

        pDescripDecode = pDescripDecode.Substring(0, Len(pDescripDecode) - 1)
ok:
        ' Each pass sends control to STrim, which drops the last character and falls back to ok.
        ' This repeats until the text is empty or ends in something other than a comma or space.
        ' Leading spaces and doubled inner spaces are left in place.
        If pDescripDecode <> "" AndAlso ((pDescripDecode.Substring(pDescripDecode.Length - 1, 1) = ",") Or (pDescripDecode.Substring(pDescripDecode.Length - 1, 1) = " ")) Then GoTo STrim

    End Sub

End Class
