' Builds quote text for one player from the PlayerQuotes table in default.dat and leaves it in the
' module fields sStrength and sWeakness, which each call clears first. The salary decides which of
' twelve rating codes are considered, and the player's position removes more of them. For each
' code kept, one pass over the table finds the code's lowest QuoteID and its row count, and the
' player's matching rating is computed. Then up to 50 random QuoteIDs are tried until one fits the
' score, position and height bounds and is flagged as a strength or a weakness.
Option Strict Off
Option Explicit On

Imports DAO

Partial Module modRatePlayers
    ''' <summary>
    ''' Holds the strength quotes chosen by the latest RatePlayer call, joined with "... " in the
    ''' order they were found. It stays empty when none matched.
    ''' </summary>
    Private sStrength As String
    ''' <summary>
    ''' Same as sStrength, for rows whose Weakness flag is set and whose Strength flag is not.
    ''' </summary>
    Private sWeakness As String


    ''' <summary>
    ''' lSalary only picks a tier of codes. rates and addCount start at zero on each call, so the
    ''' first quote of each kind replaces the cleared text and later ones are appended.
    ''' </summary>
    Private Sub RatePlayer(ByVal iPlayerID As Short, ByVal lSalary As Integer)
        sStrength = ""
        sWeakness = ""

        Dim i As Short
        Dim J As Short
        Dim I2 As Boolean
        Dim rates As Short
        Dim lowQuoteID As Short
        Dim highQuoteID As Short
        Dim quoteCount As Short
        Dim result As Short
        Dim Quote As Short
        Dim addCount As Short
        Dim db As Database

        ' Opens the quote database exclusive and read-only. It is closed after every code has
        ' been processed.
        ' It is also closed when an error ends the call early.
        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat", True, True)
        ' The Try starts after the open, so a failed open leaves nothing for Finally to close.
        Try

        Dim qRat As DAO.Recordset
        Dim p As clsPlayer
        ' Every rating, position and height check below reads this one object.
        p = PlayerList.Item(iPlayerID)

        ' The tiers are tested from the top, so a salary of exactly 1000 takes this branch and
        ' exactly 700 takes the next one.
        If lSalary >= 1000 Then
            For i = 1 To 12
                I2 = True

                ' Positions below 4 skip code 2 and positions above 3 skip code 3. A position of 1
                ' to 3 therefore gets code 3, and 4 or more gets code 2; every other code is kept
                ' in this tier.
                If i = 2 And p.Position < 4 Then
                    I2 = False
                ElseIf i = 3 And p.Position > 3 Then
                    I2 = False
                End If

                ' fg
                ' ft
                ' assists
                ' rebounding
                ' blocks
                ' steals
                ' drawfouls

                If I2 Then
                    ' lowQuoteID starts at 10000, so any smaller QuoteID replaces it. After the
                    ' scan it holds the smallest QuoteID for this code, and quoteCount holds the
                    ' number of rows.
                    lowQuoteID = 10000
                    highQuoteID = 0
                    quoteCount = 0

                    ' i is a loop counter, so it is concatenated straight into the SQL.
                    qRat = db.OpenRecordset("SELECT QuoteID FROM PlayerQuotes WHERE Code = " & i)
                    Do Until qRat.EOF
                        If qRat.Fields("QuoteID").Value < lowQuoteID Then
                            lowQuoteID = qRat.Fields("QuoteID").Value
                        End If
                        If qRat.Fields("QuoteID").Value > highQuoteID Then
                            highQuoteID = qRat.Fields("QuoteID").Value
                        End If
                        quoteCount = quoteCount + 1
                        qRat.MoveNext()
                    Loop
                    qRat.Close()

                    ' player score
                    If i = 1 Then
                        ' result is the rating that the row's Min and Max are compared against.
                        ' Each code reads its own getter, with argument 1 for codes 2, 3, 4, 11
                        ' and 12 and argument 2 for the rest.
                        result = p.GetScoring(2)
                    ElseIf i = 2 Then
                        result = p.GetFGI(1)
                    ElseIf i = 3 Then
                        result = p.GetFGJ(1)
                    ElseIf i = 4 Then
                        result = p.GetFT(1)
                    ElseIf i = 5 Then
                        result = p.GetPassing(2)
                    ElseIf i = 6 Then
                        result = p.GetHandling(2)
                    ElseIf i = 7 Then
                        ' This is a weighted blend: OReb 60 and DReb 80 give Int(24 + 48) = 72.
                        result = Int(p.GetOReb(2) * 0.4 + p.GetDReb(2) * 0.6)
                    ElseIf i = 8 Then
                        result = p.GetDefender(2)
                    ElseIf i = 9 Then
                        result = p.GetBlock(2)
                    ElseIf i = 10 Then
                        result = p.GetSteal(2)
                    ElseIf i = 11 Then
                        result = p.GetDrawFoul(1)
                    ElseIf i = 12 Then
                        result = p.GetBballIQ(1)
                    End If

                    ' I2 is reused here to mean that a fitting quote was found. It ends the draws
                    ' together with the 50-try cap on J.
                    I2 = False
                    J = 0
                    Do Until I2 Or J = 50
                        J = J + 1

                        ' Draws a whole number from lowQuoteID to lowQuoteID + quoteCount - 1; for
                        ' example, lowQuoteID 120 and quoteCount 5 give 120 to 124. An ID with no
                        ' row gives EOF and counts as a failed try. If the code has no rows,
                        ' quoteCount is 0 and every draw asks for QuoteID 10000.
                        Quote = CSng(Int(Rnd() * quoteCount) + lowQuoteID)
                        qRat = db.OpenRecordset("SELECT * FROM PlayerQuotes WHERE QuoteID = " & Quote)
                        ' A row fits only if the score lies within Min..Max inclusive, then the
                        ' position within MinPos..MaxPos and the height within MinHT..MaxHT.
                        If Not qRat.EOF AndAlso (result >= qRat.Fields("Min").Value And result <= qRat.Fields("Max").Value) Then
                            If p.Position >= qRat.Fields("MinPos").Value And p.Position <= qRat.Fields("MaxPos").Value Then
                                If p.Height >= qRat.Fields("MinHT").Value And p.Height <= qRat.Fields("MaxHT").Value Then
                                    ' Strength is tested first, so a row flagged both ways counts
                                    ' as a strength. A fitting row flagged neither way does not
                                    ' stop the draws.
                                    If qRat.Fields("Strength").Value = True Then
                                        I2 = True
                                        rates = rates + 1
                                        ' rates counts strength quotes over the whole call, not
                                        ' per code, so only the first one overall replaces the
                                        ' text. addCount does the same for weaknesses.
                                        If rates = 1 Then
                                            sStrength = qRat.Fields("Quote").Value
                                        Else
                                            sStrength = sStrength & "... " & qRat.Fields("Quote").Value
                                        End If
                                    ElseIf qRat.Fields("Weakness").Value = True Then
                                        I2 = True
                                        addCount = addCount + 1
                                        If addCount = 1 Then
                                            sWeakness = qRat.Fields("Quote").Value
                                        Else
                                            sWeakness = sWeakness & "... " & qRat.Fields("Quote").Value
                                        End If
                                    End If

                                End If
                            End If
                        End If
                        ' Each draw opens and closes its own recordset, which means up to 50
                        ' queries per code.
                        qRat.Close()

                    Loop
                End If
            Next i
        ElseIf lSalary >= 700 Then
            ' This tier uses the same scan, score and draw steps as the top tier, over a narrower
            ' set of codes.
            For i = 1 To 12
                I2 = True

                ' Besides the code 2/3 split, this tier keeps code 5 only for positions up to 4,
                ' code 6 up to 2, code 7 from 3, code 9 from 4 and code 10 up to 3. It never uses
                ' codes 11 and 12; codes 1, 4 and 8 are kept for every position.
                If i = 2 And p.Position < 4 Then
                    I2 = False
                ElseIf i = 3 And p.Position > 3 Then
                    I2 = False
                ElseIf i = 5 And p.Position > 4 Then
                    I2 = False
                ElseIf i = 6 And p.Position > 2 Then
                    I2 = False
                ElseIf i = 7 And p.Position < 3 Then
                    I2 = False
                ElseIf i = 9 And p.Position < 4 Then
                    I2 = False
                ElseIf i = 10 And p.Position > 3 Then
                    I2 = False
                ElseIf i >= 11 Then
                    I2 = False
                End If


                If I2 Then
                    lowQuoteID = 10000
                    highQuoteID = 0
                    quoteCount = 0

                    qRat = db.OpenRecordset("SELECT QuoteID FROM PlayerQuotes WHERE Code = " & i)
                    Do Until qRat.EOF
                        If qRat.Fields("QuoteID").Value < lowQuoteID Then
                            lowQuoteID = qRat.Fields("QuoteID").Value
                        End If
                        If qRat.Fields("QuoteID").Value > highQuoteID Then
                            highQuoteID = qRat.Fields("QuoteID").Value
                        End If
                        quoteCount = quoteCount + 1
                        qRat.MoveNext()
                    Loop
                    qRat.Close()

                    ' player score
                    If i = 1 Then
                        result = p.GetScoring(2)
                    ElseIf i = 2 Then
                        result = p.GetFGI(1)
                    ElseIf i = 3 Then
                        result = p.GetFGJ(1)
                    ElseIf i = 4 Then
                        result = p.GetFT(1)
                    ElseIf i = 5 Then
                        result = p.GetPassing(2)
                    ElseIf i = 6 Then
                        result = p.GetHandling(2)
                    ElseIf i = 7 Then
                        result = Int(p.GetOReb(2) * 0.4 + p.GetDReb(2) * 0.6)
                    ElseIf i = 8 Then
                        result = p.GetDefender(2)
                    ElseIf i = 9 Then
                        result = p.GetBlock(2)
                    ElseIf i = 10 Then
                        result = p.GetSteal(2)
                    ElseIf i = 11 Then
                        result = p.GetDrawFoul(1)
                    ElseIf i = 12 Then
                        result = p.GetBballIQ(1)
                    End If

                    I2 = False
                    J = 0
                    Do Until I2 Or J = 50
                        J = J + 1

                        Quote = CSng(Int(Rnd() * quoteCount) + lowQuoteID)
                        qRat = db.OpenRecordset("SELECT * FROM PlayerQuotes WHERE QuoteID = " & Quote)
                        If Not qRat.EOF AndAlso (result >= qRat.Fields("Min").Value And result <= qRat.Fields("Max").Value) Then
                            If p.Position >= qRat.Fields("MinPos").Value And p.Position <= qRat.Fields("MaxPos").Value Then
                                If p.Height >= qRat.Fields("MinHT").Value And p.Height <= qRat.Fields("MaxHT").Value Then
                                    If qRat.Fields("Strength").Value = True Then
                                        I2 = True
                                        rates = rates + 1
                                        If rates = 1 Then
                                            sStrength = qRat.Fields("Quote").Value
                                        Else
                                            sStrength = sStrength & "... " & qRat.Fields("Quote").Value
                                        End If
                                    ElseIf qRat.Fields("Weakness").Value = True Then
                                        I2 = True
                                        addCount = addCount + 1
                                        If addCount = 1 Then
                                            sWeakness = qRat.Fields("Quote").Value
                                        Else
                                            sWeakness = sWeakness & "... " & qRat.Fields("Quote").Value
                                        End If
                                    End If

                                End If
                            End If
                        End If
                        qRat.Close()

                    Loop
                End If
            Next i

        Else
            For i = 1 To 12
                I2 = True

                ' Below 700, codes 2, 3, 8, 11 and 12 are never used and only codes 1 and 4 are
                ' kept for every position. Codes 5 and 6 are kept up to position 2, code 7 from 3,
                ' code 9 from 4 and code 10 up to 3.
                If i = 2 Or i = 3 Then
                    I2 = False
                ElseIf i = 5 And p.Position > 2 Then
                    I2 = False
                ElseIf i = 6 And p.Position > 2 Then
                    I2 = False
                ElseIf i = 7 And p.Position < 3 Then
                    I2 = False
                ElseIf i = 8 Then
                    I2 = False
                ElseIf i = 9 And p.Position < 4 Then
                    I2 = False
                ElseIf i = 10 And p.Position > 3 Then
                    I2 = False
                ElseIf i >= 11 Then
                    I2 = False
                End If


                ' Only the codes this tier keeps reach the table; the scan, score and draw below
                ' repeat the top tier's steps.
                If I2 Then
                    lowQuoteID = 10000
                    highQuoteID = 0
                    quoteCount = 0

                    qRat = db.OpenRecordset("SELECT QuoteID FROM PlayerQuotes WHERE Code = " & i)
                    Do Until qRat.EOF
                        If qRat.Fields("QuoteID").Value < lowQuoteID Then
                            lowQuoteID = qRat.Fields("QuoteID").Value
                        End If
                        If qRat.Fields("QuoteID").Value > highQuoteID Then
                            highQuoteID = qRat.Fields("QuoteID").Value
                        End If
                        quoteCount = quoteCount + 1
                        qRat.MoveNext()
                    Loop
                    qRat.Close()

                    ' player score
                    If i = 1 Then
                        result = p.GetScoring(2)
                    ElseIf i = 2 Then
                        result = p.GetFGI(1)
                    ElseIf i = 3 Then
                        result = p.GetFGJ(1)
                    ElseIf i = 4 Then
                        result = p.GetFT(1)
                    ElseIf i = 5 Then
                        result = p.GetPassing(2)
                    ElseIf i = 6 Then
                        result = p.GetHandling(2)
                    ElseIf i = 7 Then
                        result = Int(p.GetOReb(2) * 0.4 + p.GetDReb(2) * 0.6)
                    ElseIf i = 8 Then
                        result = p.GetDefender(2)
                    ElseIf i = 9 Then
                        result = p.GetBlock(2)
                    ElseIf i = 10 Then
                        result = p.GetSteal(2)
                    ElseIf i = 11 Then
                        result = p.GetDrawFoul(1)
                    ElseIf i = 12 Then
                        result = p.GetBballIQ(1)
                    End If

                    I2 = False
                    J = 0
                    Do Until I2 Or J = 50
                        J = J + 1

                        ' This draw has the same range rule as in the top tier: a code with no
                        ' rows pins every try to QuoteID 10000.
                        Quote = CSng(Int(Rnd() * quoteCount) + lowQuoteID)
                        qRat = db.OpenRecordset("SELECT * FROM PlayerQuotes WHERE QuoteID = " & Quote)
                        If Not qRat.EOF AndAlso (result >= qRat.Fields("Min").Value And result <= qRat.Fields("Max").Value) Then
                            If p.Position >= qRat.Fields("MinPos").Value And p.Position <= qRat.Fields("MaxPos").Value Then
                                If p.Height >= qRat.Fields("MinHT").Value And p.Height <= qRat.Fields("MaxHT").Value Then
                                    If qRat.Fields("Strength").Value = True Then
                                        I2 = True
                                        rates = rates + 1
                                        If rates = 1 Then
                                            sStrength = qRat.Fields("Quote").Value
                                        Else
                                            sStrength = sStrength & "... " & qRat.Fields("Quote").Value
                                        End If
                                    ElseIf qRat.Fields("Weakness").Value = True Then
                                        I2 = True
                                        addCount = addCount + 1
                                        If addCount = 1 Then
                                            sWeakness = qRat.Fields("Quote").Value
                                        Else
                                            sWeakness = sWeakness & "... " & qRat.Fields("Quote").Value
                                        End If
                                    End If

                                End If
                            End If
                        End If
                        qRat.Close()

                    Loop
                End If
            Next i


        End If

        ' This only clears the local reference; the player object itself is left as it is.
        p = Nothing

        Finally
            db.Close()
        End Try

    End Sub
End Module
