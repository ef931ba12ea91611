' Fills in the form's monitor settings from the chosen monitor type and handles several other form
' events. SetDefaultsForMonitorSelection turns the combo choice into the shared field
' sMonitorTypeOut, and then reads that field back to set the travel, GN and source-address boxes,
' the secure-setup and terminated checkboxes and the visibility of the source-address controls.
' The bNoMonSource flag decides whether those branches may show the source-address controls. The
' other handlers keep the form inside the primary screen, show or hide the reversal and
' source-address controls, check typed source addresses, and open the package and About dialogs.
Imports System.Windows.Forms
Imports System.Drawing

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Declaration"

#Region "General"
#Region "Monitor Declarations"
#Region "Added Monitor Declarations September 2014"
#End Region
#End Region

    ''' <summary>
    ''' The method works in two passes. First it maps the combo choice to a monitor constant held in
    ''' sMonitorTypeOut. Then it branches on that constant, not on the choice number, so two choices
    ''' that give the same constant get the same defaults. If the returned choice matches no case,
    ''' sMonitorTypeOut keeps whatever value it held before, and the defaults below are applied for
    ''' that earlier type.
    ''' </summary>
    Private Sub SetDefaultsForMonitorSelection()
        ' fComboSelection is given the combo's name and its SelectedIndex, and the Select below
        ' keys on the integer it returns.
        Dim iMonitorChoice As Integer = fComboSelection(cmbMonType.Name.ToString, cmbMonType.SelectedIndex)
        Select Case iMonitorChoice
            Case 0
                ' Choice 0 covers two monitors, told apart by the item text. String.Contains is
                ' case-sensitive, so the text must hold "Hero Pipe" with exactly that casing.
                If cmbMonType.Text.ToString.Contains("Hero Pipe") Then
                    sMonitorTypeOut = HERO_PIPE_SIDEWINDER
                    ' iMonitorChoice is forced to 10, so this item gets the same secure-setup
                    ' treatment as a direct Case 10 selection.
                    iMonitorChoice = 10
                Else
                    sMonitorTypeOut = SIDEWINDER_EXM
                End If
            Case 1
                sMonitorTypeOut = SCORPION_EXM_7400
            Case 2
                sMonitorTypeOut = SCORPION_FFFP
            Case 3
                ' Choice 3 and choice 37 both produce SKYSTREAM_7500, so both reach the same
                ' Skystream defaults further down.
                sMonitorTypeOut = SKYSTREAM_7500
            Case 4
                sMonitorTypeOut = LANDATRO_SIDEWINDER_EXM
            Case 5
                sMonitorTypeOut = LANDATRO_SCORPION_EXM
            Case 6
                sMonitorTypeOut = LANDATRO_SCORPION_FFFP
            Case 7
                sMonitorTypeOut = RALNEREN_7100
            Case 8
                sMonitorTypeOut = RALNEREN_ARFF
            Case 9
                sMonitorTypeOut = HP_EXM
            Case 10
                sMonitorTypeOut = HERO_PIPE_SIDEWINDER
            Case 11
                sMonitorTypeOut = AUTO_OSCILLATE_SIDEWINDER
            Case 12
                sMonitorTypeOut = COBRA_EXM_7200SD
            Case 13
                sMonitorTypeOut = COBRA_EXM_7200HD
            Case 14
                sMonitorTypeOut = LANDATRO_COBRA_EXM_7200LA
            Case 15
                sMonitorTypeOut = LANDATRO_SCORPION_EXM_LA
            Case 16
                sMonitorTypeOut = LANDATRO_COBRA_EXM_7200SZ
            Case 17
                sMonitorTypeOut = VALLEY_EXM
            Case 18
                sMonitorTypeOut = SELVOLIA_7100
            Case 19
                sMonitorTypeOut = LANDATRO_COBRA_7200HD
            Case 20
                sMonitorTypeOut = SELVOLIA_COBRA_7200HD
            Case 21
                sMonitorTypeOut = SELVOLIA_COBRA_7200HD_FOAM
            Case 22
                sMonitorTypeOut = RBA_COBRA_7200SD
            Case 23
                sMonitorTypeOut = LANDATRO_HP_EXM
            Case 24
                sMonitorTypeOut = SIDEWINDER_SD
            Case 25
                sMonitorTypeOut = RBA_SCORPION_EXM
            Case 26
                sMonitorTypeOut = SIDEWINDER_HD
            Case 27
                sMonitorTypeOut = LANDATRO_SIDEWINDER_HD
            Case 28
                sMonitorTypeOut = SELVOLIA_SIDEWINDER_SD
            Case 29
                sMonitorTypeOut = SELVOLIA_SIDEWINDER_HD
            Case 30
                sMonitorTypeOut = RALNEREN_7100_SD
            Case 31
                sMonitorTypeOut = RALNEREN_7100_HD
            Case 32
                sMonitorTypeOut = LANDATRO_SIDEWINDER_SD
            Case 33
                sMonitorTypeOut = SCORPION_EXM_8294
            Case 34
                sMonitorTypeOut = SCORPION_EXM_7400_2
            Case 35
                sMonitorTypeOut = SCORPION_EXM_7400_2_FFFP
            Case 36
                sMonitorTypeOut = SCORPION_8294_FFFP
            Case 37
                sMonitorTypeOut = SKYSTREAM_7500
            Case 38
                sMonitorTypeOut = SKYSTREAM_7500_FFFP
            Case 39
                sMonitorTypeOut = SKYSTREAM_7500_2
            Case 40
                sMonitorTypeOut = SKYSTREAM_7500_2_FFFP
            Case 41
                sMonitorTypeOut = MAGNUM
            Case 42
                sMonitorTypeOut = RBA_BOA_EXM
            Case 43
                sMonitorTypeOut = BOA
        End Select


        ' Secure setup is checked only for the Hero Pipe Sidewinder, whether it came from choice
        ' 10 or from the Hero Pipe item under choice 0. Every other result unchecks it, an
        ' unmatched choice included.
        If iMonitorChoice = 10 Then
            chkSecureSetup.Checked = True
        Else
            chkSecureSetup.Checked = False
        End If

        ' Supervised is hidden first for every type, and only the three RBA branches near the end
        ' can show it again. Switching away from an RBA model therefore always hides it.
        chkSupervised.Visible = False
        ' The Scorpion, Skystream and Boa family shares one outer branch, and the inner chain then
        ' picks each model's values. A type is matched by the first branch whose test includes it,
        ' so the order of these branches matters if a constant were listed twice.
        If sMonitorTypeOut = SCORPION_EXM_7400 Or sMonitorTypeOut = SCORPION_EXM_8294 Or sMonitorTypeOut = SCORPION_8294_FFFP Or _
            sMonitorTypeOut = SCORPION_FFFP Or sMonitorTypeOut = LANDATRO_SCORPION_EXM Or sMonitorTypeOut = SKYSTREAM Or sMonitorTypeOut = LANDATRO_SCORPION_FFFP _
            Or sMonitorTypeOut = BOA Or sMonitorTypeOut = SKYSTREAM_7500 Or sMonitorTypeOut = SKYSTREAM_7500_FFFP Or sMonitorTypeOut = SKYSTREAM_7500_2 Or sMonitorTypeOut = SKYSTREAM_7500_2_FFFP Then
            ' The Landatro Scorpion models always hide the source address, while still setting it
            ' to "80". Keep the Text assignment even though the box is hidden.
            If sMonitorTypeOut = LANDATRO_SCORPION_EXM Or sMonitorTypeOut = LANDATRO_SCORPION_FFFP Then
                tbHorTvl.Text = "350"
                tbVerTravel.Text = "210"
                tbGN.Text = "1"
                tbMonitorSourceAddress.Text = "80"
                tbMonitorSourceAddress.Visible = False
                lblMonSource1.Visible = False
                lblMonSource2.Visible = False
            ElseIf sMonitorTypeOut = SKYSTREAM Or sMonitorTypeOut = SKYSTREAM_7500 Or sMonitorTypeOut = SKYSTREAM_7500_FFFP Or sMonitorTypeOut = SKYSTREAM_7500_2 Or sMonitorTypeOut = SKYSTREAM_7500_2_FFFP Then
                tbHorTvl.Text = "350"
                tbVerTravel.Text = "120"
                tbMonitorSourceAddress.Text = "82"
                tbGN.Text = "3"
                ' When bNoMonSource is True this block leaves visibility untouched rather than
                ' hiding the controls. The box keeps whatever state an earlier selection left:
                ' after a Landatro Scorpion hid it, for example, it stays hidden.
                If bNoMonSource = False Then
                    tbMonitorSourceAddress.Visible = True
                    lblMonSource1.Visible = True
                    lblMonSource2.Visible = True
                End If
            ElseIf sMonitorTypeOut = SCORPION_EXM_8294 Then
                tbHorTvl.Text = "180"
                tbVerTravel.Text = "135"
                tbMonitorSourceAddress.Text = "80"
                tbGN.Text = "1"
                If bNoMonSource = False Then
                    tbMonitorSourceAddress.Visible = True
                    lblMonSource1.Visible = True
                    lblMonSource2.Visible = True
                End If
            Else
                tbHorTvl.Text = "350"
                tbVerTravel.Text = "135"
                tbMonitorSourceAddress.Text = "80"
                tbGN.Text = "1"
                If bNoMonSource = False Then
                    tbMonitorSourceAddress.Visible = True
                    lblMonSource1.Visible = True
                    lblMonSource2.Visible = True
                End If
            End If
        ElseIf sMonitorTypeOut = RALNEREN_ARFF Then
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "165"
            tbGN.Text = "1"
            ' Only this branch and the Magnum branch touch chkMonTerminated, and neither clears
            ' it. Once checked, it stays checked when another model is picked later.
            chkMonTerminated.Checked = True
            tbMonitorSourceAddress.Text = "80"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
        ElseIf sMonitorTypeOut = MAGNUM Then
            ' Magnum matches the ARFF defaults except for vertical travel: 150 instead of 165.
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "150"
            tbGN.Text = "1"
            chkMonTerminated.Checked = True
            tbMonitorSourceAddress.Text = "80"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
        ElseIf sMonitorTypeOut = SELVOLIA_7100 Or sMonitorTypeOut = SELVOLIA_SIDEWINDER_HD Or sMonitorTypeOut = SELVOLIA_SIDEWINDER_SD Then
            ' The Selvolia 7100 and Sidewinder models use a vertical travel of 140.
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "140"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
        ElseIf sMonitorTypeOut = SELVOLIA_COBRA_7200HD Or sMonitorTypeOut = SELVOLIA_COBRA_7200HD_FOAM Then
            ' The Selvolia Cobra models get the same values as the Selvolia 7100 branch above.
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "140"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
        ElseIf sMonitorTypeOut = RALNEREN_7100 Or sMonitorTypeOut = RALNEREN_7100_HD Or sMonitorTypeOut = RALNEREN_7100_SD Or sMonitorTypeOut = SIDEWINDER_SD Or sMonitorTypeOut = SIDEWINDER_HD Or _
                sMonitorTypeOut = SIDEWINDER_EXM Or sMonitorTypeOut = AUTO_OSCILLATE_SIDEWINDER Or sMonitorTypeOut = SCORPION_EXM_7400_2 Or sMonitorTypeOut = SCORPION_EXM_7400_2_FFFP Then
            ' This is the common default of 350 horizontal and 135 vertical, shared by the
            ' Ralneren 7100 line, the Sidewinder SD/HD/EXM and auto-oscillate models, and the
            ' second-generation Scorpion 7400 types.
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "135"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
        ElseIf sMonitorTypeOut = HERO_PIPE_SIDEWINDER Then
            ' The Hero Pipe Sidewinder has the smallest horizontal travel of all the types: 40,
            ' with 105 vertical.
            tbHorTvl.Text = "40"
            tbVerTravel.Text = "105"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
        ElseIf (sMonitorTypeOut = HP_EXM Or sMonitorTypeOut = LANDATRO_HP_EXM) Then
            ' Both HP EXM types use 180/135, the same values as the Scorpion 8294.
            tbHorTvl.Text = "180"
            tbVerTravel.Text = "135"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
        ElseIf sMonitorTypeOut = LANDATRO_SIDEWINDER_EXM Or sMonitorTypeOut = LANDATRO_SIDEWINDER_HD Or sMonitorTypeOut = LANDATRO_SIDEWINDER_SD Then
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "165"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            ' Unlike most branches, this bNoMonSource test hides the source-address controls. They
            ' are hidden only when bNoMonSource is False; when it is True the earlier visibility
            ' is kept.
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = False
                lblMonSource1.Visible = False
                lblMonSource2.Visible = False
            End If
        ElseIf sMonitorTypeOut = COBRA_EXM_7200SD Then
            ' The Cobra 7200SD and 7200HD branches set identical values.
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "135"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
        ElseIf sMonitorTypeOut = COBRA_EXM_7200HD Then
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "135"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
        ElseIf sMonitorTypeOut = LANDATRO_COBRA_EXM_7200LA Then
            ' The Landatro LA and SZ Cobra types and the Landatro Scorpion LA share 350/210. Only
            ' the Scorpion LA hides the source-address controls.
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "210"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
        ElseIf sMonitorTypeOut = LANDATRO_SCORPION_EXM_LA Then
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "210"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            ' As in the Landatro Sidewinder branch, the controls are hidden only when bNoMonSource
            ' is False.
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = False
                lblMonSource1.Visible = False
                lblMonSource2.Visible = False
            End If
        ElseIf sMonitorTypeOut = LANDATRO_COBRA_EXM_7200SZ Then
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "210"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
        ElseIf sMonitorTypeOut = VALLEY_EXM Then
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "135"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
        ElseIf sMonitorTypeOut = LANDATRO_COBRA_7200HD Then
            ' This type hides the source-address controls whatever bNoMonSource holds, the same as
            ' the Landatro Scorpion EXM/FFFP branch.
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "165"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            tbMonitorSourceAddress.Visible = False
            lblMonSource1.Visible = False
            lblMonSource2.Visible = False
        ElseIf sMonitorTypeOut = RBA_COBRA_7200SD Then
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "135"
            tbGN.Text = "1"
            tbMonitorSourceAddress.Text = "80"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
            ' Supervised is shown if the monitor advanced box is checked, or if both advanced
            ' checkboxes are hidden. If chkMonitorAdvanced is visible but unchecked, Supervised
            ' stays hidden. VB's Or and And evaluate both sides, which has no effect here because
            ' each side only reads a property.
            If chkMonitorAdvanced.Checked = True Or (chkMonitorAdvanced.Visible = False And chkMonAndPosSrceAdvanced.Visible = False) Then
                chkSupervised.Visible = True
            End If

        ElseIf sMonitorTypeOut = RBA_SCORPION_EXM Then
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "135"
            tbMonitorSourceAddress.Text = "80"
            tbGN.Text = "1"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
            ' The same Supervised rule as the RBA Cobra branch, applied to the RBA Scorpion.
            If chkMonitorAdvanced.Checked = True Or (chkMonitorAdvanced.Visible = False And chkMonAndPosSrceAdvanced.Visible = False) Then
                chkSupervised.Visible = True
            End If

        ElseIf sMonitorTypeOut = RBA_BOA_EXM Then
            tbHorTvl.Text = "350"
            tbVerTravel.Text = "135"
            tbMonitorSourceAddress.Text = "80"
            tbGN.Text = "1"
            If bNoMonSource = False Then
                tbMonitorSourceAddress.Visible = True
                lblMonSource1.Visible = True
                lblMonSource2.Visible = True
            End If
            ' The same Supervised rule, applied to the RBA Boa.
            If chkMonitorAdvanced.Checked = True Or (chkMonitorAdvanced.Visible = False And chkMonAndPosSrceAdvanced.Visible = False) Then
                chkSupervised.Visible = True
            End If

        End If

    End Sub

#Region "Set control designer issue at low resolutions"
    ''' <summary>
    ''' ShowDialog opens the package form modally, so this handler returns only after that form
    ''' closes.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        frmPackage.ShowDialog()
    End Sub

    ''' <summary>
    ''' This keeps the form inside the primary screen's working area and refreshes the panels after
    ''' each resize.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        ' If the form's bottom edge is past the working-area height, the form moves to the top and
        ' is shortened. For example, with a working area of 1040 and a bottom edge at 1100, Top
        ' becomes 0 and Height becomes 1015. Setting Height raises Resize again. On that nested
        ' pass Bottom is 1015, so this block is skipped, and RefreshPanels runs there as well as
        ' here.
        If Me.Bottom > Screen.PrimaryScreen.WorkingArea.Height Then
            Me.Top = 0
            Me.Height = Screen.PrimaryScreen.WorkingArea.Height - 25
        End If
        ' During form load, bInFormLoad suppresses the refresh, so the panels are not rebuilt
        ' while controls are still being set up.
        If bInFormLoad = False Then RefreshPanels(True)
    End Sub

#End Region

#End Region

#End Region


    ''' <summary>
    ''' Checking the box shows every reversal checkbox, the reversal labels and all five
    ''' source-address boxes. Unchecking it hides only the controls still at their default state, so
    ''' settings that are in effect stay on screen.
    ''' </summary>
    Private Sub chkShowAdvanced_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkShowAdvanced.CheckedChanged
        ' DirectCast fits because this handler is attached only to chkShowAdvanced.CheckedChanged,
        ' so sender is that CheckBox.
        Dim cbTemp As CheckBox = DirectCast(sender, CheckBox)
        If cbTemp.Checked = True Then
            chkPIReverseH.Visible = True
            chkPIReverseV.Visible = True
            chkS1ReverseH.Visible = True
            chkS1ReverseV.Visible = True
            chkS2ReverseH.Visible = True
            chkS2ReverseV.Visible = True
            chkS3ReverseH.Visible = True
            chkS3ReverseV.Visible = True
            chkS4ReverseH.Visible = True
            chkS4ReverseV.Visible = True
            lblRevers.Visible = True
            lblReversH.Visible = True
            lblReversV.Visible = True
            lbSourceAddress.Visible = True
            tbPISourceAddress.Visible = True
            tbSI1SourceAddress.Visible = True
            tbSI2SourceAddress.Visible = True
            tbSI3SourceAddress.Visible = True
            tbSI4SourceAddress.Visible = True
        Else
            ' The H and V column labels stay visible if any of the five checkboxes in their column
            ' is checked. For example, a checked chkS2ReverseV keeps lblReversV and chkS2ReverseV
            ' visible.
            If chkPIReverseH.Checked = True Or chkS1ReverseH.Checked = True Or chkS2ReverseH.Checked = True Or chkS3ReverseH.Checked = True Or chkS4ReverseH.Checked = True Then
                lblReversH.Visible = True
            Else
                lblReversH.Visible = False
            End If
            If chkPIReverseV.Checked = True Or chkS1ReverseV.Checked = True Or chkS2ReverseV.Checked = True Or chkS3ReverseV.Checked = True Or chkS4ReverseV.Checked = True Then
                lblReversV.Visible = True
            Else
                lblReversV.Visible = False
            End If
            ' This must run after the two labels above are set, because the heading label is
            ' derived from their new visibility.
            If lblReversV.Visible = True Or lblReversH.Visible = True Then
                lblRevers.Visible = True
            Else
                lblRevers.Visible = False
            End If
            If chkPIReverseH.Checked = True Then
                chkPIReverseH.Visible = True
            Else
                chkPIReverseH.Visible = False
            End If
            If chkPIReverseV.Checked = True Then
                chkPIReverseV.Visible = True
            Else
                chkPIReverseV.Visible = False
            End If
            If chkS1ReverseH.Checked = True Then
                chkS1ReverseH.Visible = True
            Else
                chkS1ReverseH.Visible = False
            End If
            If chkS1ReverseV.Checked = True Then
                chkS1ReverseV.Visible = True
            Else
                chkS1ReverseV.Visible = False
            End If
            If chkS2ReverseH.Checked = True Then
                chkS2ReverseH.Visible = True
            Else
                chkS2ReverseH.Visible = False
            End If
            If chkS2ReverseV.Checked = True Then
                chkS2ReverseV.Visible = True
            Else
                chkS2ReverseV.Visible = False
            End If
            If chkS3ReverseH.Checked = True Then
                chkS3ReverseH.Visible = True
            Else
                chkS3ReverseH.Visible = False
            End If
            If chkS3ReverseV.Checked = True Then
                chkS3ReverseV.Visible = True
            Else
                chkS3ReverseV.Visible = False
            End If
            If chkS4ReverseH.Checked = True Then
                chkS4ReverseH.Visible = True
            Else
                chkS4ReverseH.Visible = False
            End If
            If chkS4ReverseV.Checked = True Then
                chkS4ReverseV.Visible = True
            Else
                chkS4ReverseV.Visible = False
            End If
            ' Each source box is hidden only while it holds its own default: A0 for PI and A1 to
            ' A4 for SI1 to SI4. The comparison is exact and case-sensitive, so any other text, an
            ' empty box included, keeps the box visible.
            lbSourceAddress.Visible = False
            If tbPISourceAddress.Text = "A0" Then
                tbPISourceAddress.Visible = False
            Else
                tbPISourceAddress.Visible = True
            End If
            If tbSI1SourceAddress.Text = "A1" Then
                tbSI1SourceAddress.Visible = False
            Else
                tbSI1SourceAddress.Visible = True
            End If
            If tbSI2SourceAddress.Text = "A2" Then
                tbSI2SourceAddress.Visible = False
            Else
                tbSI2SourceAddress.Visible = True
            End If
            If tbSI3SourceAddress.Text = "A3" Then
                tbSI3SourceAddress.Visible = False
            Else
                tbSI3SourceAddress.Visible = True
            End If
            If tbSI4SourceAddress.Text = "A4" Then
                tbSI4SourceAddress.Visible = False
            Else
                tbSI4SourceAddress.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all five source-address boxes. sender identifies which box is being
    ''' checked.
    ''' </summary>
    Private Sub tbPISourceAddress_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbPISourceAddress.LostFocus, tbSI1SourceAddress.LostFocus, tbSI2SourceAddress.LostFocus, tbSI3SourceAddress.LostFocus, tbSI4SourceAddress.LostFocus
        ' A Static local persists between calls and is shared by all five boxes, because they use
        ' this one method. While a check is running, its message box included, any further
        ' LostFocus that arrives exits at once.
        Static bChecking As Boolean
        If bChecking Then Exit Sub
        bChecking = True
        Dim tbtemp As TextBox = DirectCast(sender, TextBox)
        ' The text is upper-cased before the lookup so "b3" passes as "B3". The box is also left
        ' showing the upper-cased text.
        tbtemp.Text = UCase(tbtemp.Text.ToString)
        ' InStr returns the 1-based position of the text inside the list, or 0 when it is absent,
        ' so a result below 1 means not found. The text and the list are both set between commas,
        ' so only whole entries match and a fragment such as "B" or "0," does not; the length
        ' check, as in the monitor and position display checks, refuses several entries such as
        ' "A0,A1". A bad value only raises a message: the text is left as typed and focus is not
        ' sent back.
        If InStr(",A0,A1,A2,A3,A4,A5,A6,A7,A8,A9,AA,AB,AC,AD,AE,AF,B0,B1,B2,B3,B4,B5,B6,B7,B8,B9,BA,BB,BC,BD,BE,BF,", "," & tbtemp.Text.ToString & ",") < 1 Or tbtemp.Text.ToString = "" Or tbtemp.Text.ToString.Length <> 2 Then
            MsgBox("The source address value must be between A0 and BF")
        End If
        ' The flag is cleared only after the message box closes, so the next LostFocus from any of
        ' the five boxes is checked normally.
        bChecking = False
    End Sub

#Region "Help About Form"
    ''' <summary>
    ''' The Help menu item opens the About form modally.
    ''' </summary>
    Private Sub mnuHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelp.Click
        frmAbout.ShowDialog()
    End Sub
#End Region
End Class
