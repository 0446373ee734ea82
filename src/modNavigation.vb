''' <summary>
''' Counts numbered face photos into three shared tallies, and closes open forms while keeping a
''' fixed set of background, bar and menu forms. LoadPhotoLimits rebuilds BlackEnd, WhiteEnd and
''' AsianEnd from the file names it finds. UnloadActiveForms keeps the form named by sName open.
''' Passing "frmMainMenu" also sets FormsAreClosing, clears widget slots 1 to 3, and closes the
''' coach office and widget forms as well.
''' </summary>
Module modNavigation
    Public Sub LoadPhotoLimits()
        Dim iCtr As Short
        Dim szValue As String

        BlackEnd = 0
        WhiteEnd = 0
        AsianEnd = 0
        ' The tallies are reset so repeated calls never add up. Dir with a pattern returns the
        ' first match, and each later Dir() returns the next one until it returns "".
        szValue = Dir(My.Application.Info.DirectoryPath & "\graphics\players\fac\*.jpg", vbNormal)

        Do While szValue <> ""
            ' Files without a numeric three-character prefix are skipped. For example, 123 counts
            ' as Black, 650 as White, and 900 or above as Asian.
            If IsNumeric(Left(szValue, 3)) Then
                iCtr = CInt(Left(szValue, 3))
                If iCtr < 500 Then
                    BlackEnd = BlackEnd + 1
                ElseIf iCtr < 900 Then
                    WhiteEnd = WhiteEnd + 1
                Else
                    AsianEnd = AsianEnd + 1
                End If
            End If
            szValue = Dir()
        Loop

    End Sub

    Public Sub UnloadActiveForms(Optional ByRef sName As String = "")
        Dim ctr As Short

        'request to unload sub forms
        If sName <> "frmMainMenu" Then

            'loop thru the open forms an unload all but the two menus

            ctr = My.Application.OpenForms.Count

            ' Walking from the last index down keeps the lower indices valid while Close removes
            ' forms from OpenForms.
            Do While ctr > 0
                If My.Application.OpenForms(ctr - 1).Name <> "frmBackground" And My.Application.OpenForms(ctr - 1).Name <> "frmTopBar" And My.Application.OpenForms(ctr - 1).Name <> "frmMainMenu" And My.Application.OpenForms(ctr - 1).Name <> "frmPowerBar" And My.Application.OpenForms(ctr - 1).Name <> "frmCoachOffice" And My.Application.OpenForms(ctr - 1).Name <> "frmWidget" And My.Application.OpenForms(ctr - 1).Name <> "frmWidget2" And My.Application.OpenForms(ctr - 1).Name <> "frmWidget3" And My.Application.OpenForms(ctr - 1).Name <> "frmWidgetBottom" And My.Application.OpenForms(ctr - 1).Name <> sName Then
                    My.Application.OpenForms.Item(ctr - 1).Close()
                End If
                ctr = ctr - 1
            Loop
        Else
            'going to the main men, everythign gets closed, except if its a widget load
            FormsAreClosing = True
            ' The widget forms are not in the keep list below, so their loaded flags are cleared.
            iWidgetLoaded(1) = 0
            iWidgetLoaded(2) = 0
            iWidgetLoaded(3) = 0
            ctr = My.Application.OpenForms.Count

            Do While ctr > 0
                ' Here sName is always "frmMainMenu", so it keeps nothing extra.
                If My.Application.OpenForms(ctr - 1).Name <> "frmBackground" And My.Application.OpenForms(ctr - 1).Name <> "frmTopBar" And My.Application.OpenForms(ctr - 1).Name <> "frmMainMenu" And My.Application.OpenForms(ctr - 1).Name <> "frmPowerBar" And My.Application.OpenForms(ctr - 1).Name <> sName Then

                    My.Application.OpenForms.Item(ctr - 1).Close()

                End If
                ctr = ctr - 1
            Loop
        End If


    End Sub

End Module
