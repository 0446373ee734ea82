''' <summary>
''' Maps one of three keywords to a random verb phrase for result text. For "defeat", "blowout" or
''' "upset" it draws a 1-based index with Rnd and returns the phrase at that position in a fixed
''' list. Any other word yields an empty string. The phrase chosen depends on the current state of
''' the shared Rnd generator, so repeated calls with the same word can differ.
''' </summary>
Module modThesaurus
    ''' <summary>
    ''' Matching uses the = operator against the exact keyword, so any other spelling or
    ''' capitalisation falls through to the empty result; sWord is ByRef but never assigned here.
    ''' </summary>
    Function GetSynonym(ByRef sWord As String) As String
        'RESPONSIBLE FOR PROVIDING STOCK PHRASES

        Dim sTemp As String
        ' Int returns a Double, so storing its result in this Short relies on implicit conversion;
        ' the values produced here stay far inside the Short range.
        Dim iItem As Short

        If sWord = "defeat" Then
            ' Rnd returns a value from 0 up to but not including 1, so Int(Rnd()*23)+1 lies in
            ' 1..23; for example, Rnd 0.5 gives Int(11.5)+1 = 12, which selects "overpowers". The
            ' multiplier has to match the number of phrase branches, or some phrases become
            ' unreachable or fall to the Else.
            iItem = Int(Rnd() * 23) + 1

            If iItem = 1 Then
                sTemp = "defeats"
            ElseIf iItem = 2 Then
                sTemp = "KOs"
            ElseIf iItem = 3 Then
                sTemp = "beats"
            ElseIf iItem = 4 Then
                sTemp = "bests"
            ElseIf iItem = 5 Then
                sTemp = "halts"
            ElseIf iItem = 6 Then
                sTemp = "downs"
            ElseIf iItem = 7 Then
                sTemp = "prevails over"
            ElseIf iItem = 8 Then
                sTemp = "drops"
            ElseIf iItem = 9 Then
                sTemp = "topples"
            ElseIf iItem = 10 Then
                sTemp = "rolls past"
            ElseIf iItem = 11 Then
                sTemp = "outplays"
            ElseIf iItem = 12 Then
                sTemp = "overpowers"
            ElseIf iItem = 13 Then
                sTemp = "conquers"
            ElseIf iItem = 14 Then
                sTemp = "finishes off"
            ElseIf iItem = 15 Then
                sTemp = "edges"
            ElseIf iItem = 16 Then
                sTemp = "victorious over"
            ElseIf iItem = 17 Then
                sTemp = "edges out"
            ElseIf iItem = 18 Then
                sTemp = "foils"
            ElseIf iItem = 19 Then
                sTemp = "thwarts"
            ElseIf iItem = 20 Then
                sTemp = "nixes"
            ElseIf iItem = 21 Then
                sTemp = "stops"
            ElseIf iItem = 22 Then
                sTemp = "stalls"
            ElseIf iItem = 23 Then
                sTemp = "triumphs over"
            Else
                ' Reached only if the drawn index falls outside 1..23, which the range of Rnd
                ' prevents; it returns the same phrase as item 1.
                sTemp = "defeats"
            End If
        ElseIf sWord = "blowout" Then
            ' Draws 1..33 to match the 33 blowout phrases; Rnd 0.99 gives Int(32.67)+1 = 33, which
            ' selects "schools".
            iItem = Int(Rnd() * 33) + 1
            If iItem = 1 Then
                sTemp = "blows out"
            ElseIf iItem = 2 Then
                sTemp = "beats up"
            ElseIf iItem = 3 Then
                sTemp = "crushes"
            ElseIf iItem = 4 Then
                sTemp = "decimates"
            ElseIf iItem = 5 Then
                sTemp = "demolishes"
            ElseIf iItem = 6 Then
                sTemp = "mows down"
            ElseIf iItem = 7 Then
                sTemp = "obliterates"
            ElseIf iItem = 8 Then
                sTemp = "runs over"
            ElseIf iItem = 9 Then
                sTemp = "steamrolls"
            ElseIf iItem = 10 Then
                sTemp = "torpedos"
            ElseIf iItem = 11 Then
                sTemp = "trashes"
            ElseIf iItem = 12 Then
                sTemp = "slaughters"
            ElseIf iItem = 13 Then
                sTemp = "smashes"
            ElseIf iItem = 14 Then
                sTemp = "whips"
            ElseIf iItem = 15 Then
                sTemp = "wipes out"
            ElseIf iItem = 16 Then
                sTemp = "clobbers"
            ElseIf iItem = 17 Then
                sTemp = "drubs"
            ElseIf iItem = 18 Then
                sTemp = "lambastes"
            ElseIf iItem = 19 Then
                sTemp = "pastes"
            ElseIf iItem = 20 Then
                sTemp = "pounds"
            ElseIf iItem = 21 Then
                sTemp = "pulverizes"
            ElseIf iItem = 22 Then
                sTemp = "thrashes"
            ElseIf iItem = 23 Then
                sTemp = "trounces"
            ElseIf iItem = 24 Then
                sTemp = "wallops"
            ElseIf iItem = 25 Then
                sTemp = "waxes"
            ElseIf iItem = 26 Then
                sTemp = "whacks"
            ElseIf iItem = 27 Then
                sTemp = "beats down"
            ElseIf iItem = 28 Then
                sTemp = "owns"
            ElseIf iItem = 29 Then
                sTemp = "dominates"
            ElseIf iItem = 30 Then
                sTemp = "squashes"
            ElseIf iItem = 31 Then
                sTemp = "skunks"
            ElseIf iItem = 32 Then
                sTemp = "routs"
            ElseIf iItem = 33 Then
                sTemp = "schools"
            Else
                sTemp = "blows out"
            End If
        ElseIf sWord = "upset" Then
            ' Draws 1..16 for the upset list; Rnd 0.1 gives Int(1.6)+1 = 2, which selects
            ' "surprises".
            iItem = Int(Rnd() * 16) + 1
            If iItem = 1 Then
                sTemp = "upsets"
            ElseIf iItem = 2 Then
                sTemp = "surprises"
            ElseIf iItem = 3 Then
                sTemp = "shocks"
            ElseIf iItem = 4 Then
                sTemp = "stuns"
            ElseIf iItem = 5 Then
                sTemp = "dazes"
            ElseIf iItem = 6 Then
                sTemp = "shakes up"
            ElseIf iItem = 7 Then
                sTemp = "startles"
            ElseIf iItem = 8 Then
                sTemp = "perplexes"
            ElseIf iItem = 9 Then
                sTemp = "boggles"
            ElseIf iItem = 10 Then
                sTemp = "floors"
            ElseIf iItem = 11 Then
                sTemp = "dazzles"
            ElseIf iItem = 12 Then
                sTemp = "amazes"
            ElseIf iItem = 13 Then
                sTemp = "mystifies"
            ElseIf iItem = 14 Then
                sTemp = "puzzles"
            ElseIf iItem = 15 Then
                sTemp = "stumps"
            ElseIf iItem = 16 Then
                sTemp = "puts away"
            Else
                sTemp = "upsets"
            End If
        Else
            ' An unknown keyword returns an empty string rather than echoing sWord back, so
            ' callers get no text to insert.
            sTemp = ""
        End If

        ' The result is returned by assigning to the function name; sTemp is set on every branch
        ' above, so it is never left unassigned.
        GetSynonym = sTemp
    End Function

End Module
