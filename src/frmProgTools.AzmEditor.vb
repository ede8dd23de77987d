' Keeps a tab of group buttons and number boxes in step with the byte array sxDat. azmDataSet
' loads the screen from sxDat: each NumericUpDown takes the element its Tag names, and each button
' group shows the bits of one mask byte as letters. azmGUI then shows or hides groups according to
' OptIx and the modiChk boxes. Each click handler flips one bit of sxDat together with its
' button's text, and reads that text as the current state, so azmDataSet must have run first for
' text and bits to agree. While azmGUIupdate is True, azmGUI does nothing.
Option Strict Off
Option Explicit On

Imports System
Imports System.Math
Imports System.IO.Ports

Partial Public Class frmProgTools

  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Shows two, three or four groups according to OptIx, then hides each group whose modiChk box is
  ''' ticked. The option controls for each pair of groups, and for the ticked groups, are then shown
  ''' only while they still apply.
  ''' </summary>
  Private Sub azmGUI()

    ' Counts the groups hidden by a ticked box. Only the value 4 is tested, at the end of the
    ' method.
    Dim SxCnt As Short = 0

    ' While this flag is set, visibility is left as it is, so code that sets several controls in a
    ' row can hold off the re-layout.
    If azmGUIupdate = True Then Exit Sub

    ' OptIx 1, 2 and 3 show two, three and four groups. Any other value skips every assignment
    ' here and goes straight to the checkbox pass. Case 1 hides all modiChk boxes, so no tick
    ' below can take effect.
    Select Case OptIx

      Case 1
        azmGrp3.Visible = False
        azmGrp4.Visible = False
        azmGrp1D.Visible = True
        azmGrp2D.Visible = True
        azmGrp1B.Visible = False
        azmGrp2B.Visible = False
        Label1.Visible = False
        modiChk1.Visible = False
        modiChk2.Visible = False
        modiChk3.Visible = False
        modiChk4.Visible = False

      Case 2
        azmGrp3.Visible = True
        azmGrp4.Visible = False
        azmGrp1D.Visible = True
        azmGrp2D.Visible = True
        azmGrp3D.Visible = True
        azmGrp1B.Visible = True
        azmGrp2B.Visible = True
        azmGrp3B.Visible = False
        Label1.Visible = True
        modiChk1.Visible = True
        modiChk2.Visible = True
        modiChk3.Visible = True
        modiChk4.Visible = False

      Case 3
        azmGrp3.Visible = True
        azmGrp4.Visible = True
        azmGrp1D.Visible = True
        azmGrp2D.Visible = True
        azmGrp3D.Visible = True
        azmGrp4D.Visible = True
        azmGrp1B.Visible = True
        azmGrp2B.Visible = True
        azmGrp3B.Visible = True
        azmGrp4B.Visible = True
        Label1.Visible = True
        modiChk1.Visible = True
        modiChk2.Visible = True
        modiChk3.Visible = True
        modiChk4.Visible = True

    End Select

    ' These flags come from reading Visible back, so they depend on the assignments just made. In
    ' Windows Forms, Visible also reads False while a parent container is hidden.
    Dim SlaveMod As Boolean = False
    If modiChk1.Visible Or modiChk2.Visible Then SlaveMod = True

    Dim SyncMod As Boolean = False
    If modiChk3.Visible Or modiChk4.Visible Then SyncMod = True

    Dim CapMod As Boolean = False

    ' A ticked box hides both the D row and the B row of its group, and the group is counted in
    ' SxCnt.
    If SlaveMod = True Then
      If modiChk1.Checked = True Then
        azmGrp1D.Visible = False
        azmGrp1B.Visible = False
        CapMod = True
        SxCnt += 1
      End If
      If modiChk2.Checked = True Then
        azmGrp2D.Visible = False
        azmGrp2B.Visible = False
        CapMod = True
        SxCnt += 1
      End If
    End If
    ' Once groups 1 and 2 are both hidden, their shared controls go as well. For example, with
    ' both modiChk1 and modiChk2 ticked, azmCheck05, azmUpDown5 and Label3 are hidden.
    If azmGrp1D.Visible = False And azmGrp2D.Visible = False Then SlaveMod = False
    azmCheck05.Visible = SlaveMod
    azmUpDown5.Visible = SlaveMod
    Label3.Visible = SlaveMod

    If SyncMod = True Then
      If modiChk3.Checked = True Then
        azmGrp3D.Visible = False
        azmGrp3B.Visible = False
        CapMod = True
        SxCnt += 1
      End If
      ' modiChk4 counts only where group 4 exists; variant 2 hides it, ticked or not.
      If modiChk4.Checked = True And modiChk4.Visible = True Then
        azmGrp4D.Visible = False
        azmGrp4B.Visible = False
        CapMod = True
        SxCnt += 1
      End If
    End If
    ' Same rule for groups 3 and 4. With only modiChk3 ticked under OptIx 3, group 4 stays visible
    ' and so does azmCheck06.
    If azmGrp3D.Visible = False And azmGrp4D.Visible = False Then SyncMod = False
    azmCheck06.Visible = SyncMod
    azmUpDown6.Visible = SyncMod
    Label5.Visible = SyncMod

    ' modiChk6 stays visible while either pair still has a visible group.
    If SlaveMod = True Or SyncMod = True Then
      modiChk6.Visible = True
    Else
      modiChk6.Visible = False
    End If

    ' At this point CapMod is True only if at least one group was hidden by a tick.
    azmCheck16.Visible = CapMod
    azmUpDown8.Visible = CapMod
    Label4.Visible = CapMod

    ' CapMod is reused here with a new meaning: not every group is hidden. SxCnt reaches 4 only
    ' under OptIx 3 with all four boxes ticked. For example, ticks on boxes 1 and 3 give SxCnt =
    ' 2, so azmCheck11 stays visible.
    If SxCnt = 4 Then
      CapMod = False
    Else
      CapMod = True
    End If
    azmCheck11.Visible = CapMod
    azmUpDown7.Visible = CapMod

  End Sub

  ''' <summary>
  ''' For each Button directly inside obj1 whose Tag is 1 to 8, bit Tag−1 of Wert decides its state.
  ''' A set bit disables the button and blanks its text; a clear bit enables it. Buttons with any
  ''' other Tag are not touched.
  ''' </summary>
  Private Sub BtnEnabled(ByVal obj1 As System.Windows.Forms.Control, ByVal Wert As Byte)

    Dim Ix1 As Short

    For Each c As Control In obj1.Controls
      If TypeOf c Is Button Then
        With c
          For Ix1 = 1 To 8
            If .Tag = Ix1 Then
              ' Tests bit Ix1−1. For example, with Wert = 5 and Tag 3, 5 And 4 = 4, so the button
              ' is disabled; with Tag 2, 5 And 2 = 0, so it is enabled.
              If (CLng(Wert) And CLng(2 ^ (Ix1 - 1))) = Pow(2, Ix1 - 1) Then
                .Enabled = False
                .Text = " "
              Else
                ' Enabling does not restore the text, so a caption must already have been set, as
                ' BtnDisplay does in azmDataSet.
                .Enabled = True
              End If
            End If
          Next

        End With
      End If
    Next

  End Sub

  ''' <summary>
  ''' Writes Chr1 on each Tag 1–8 button whose bit is set in Wert, and Chr2 where the bit is clear.
  ''' Other buttons keep their text.
  ''' </summary>
  Private Sub BtnDisplay(ByVal obj1 As System.Windows.Forms.Control, ByVal Wert As Byte, ByVal Chr1 As Char, ByVal Chr2 As Char)

    Dim Ix1 As Short

    For Each c As Control In obj1.Controls
      If TypeOf c Is Button Then
        With c
          For Ix1 = 1 To 8
            If .Tag = Ix1 Then
              ' For example, with Wert = 6, the buttons tagged 2 and 3 show Chr1 and the other six
              ' show Chr2.
              If (CLng(Wert) And CLng(2 ^ (Ix1 - 1))) = Pow(2, Ix1 - 1) Then
                .Text = Chr1
              Else
                .Text = Chr2
              End If
            End If
          Next

        End With
      End If
    Next

  End Sub

  ''' <summary>
  ''' Loads the whole tab from sxDat. Number boxes come first, then the button captions, then the
  ''' enabled states.
  ''' </summary>
  Private Sub azmDataSet()

    Dim ctlList As New List(Of Control)

    ' Each NumericUpDown found under TabPage2 holds, in its Tag, the index of its element in
    ' sxDat.
    For Each MyCtrlArr As Control In FindControlRecursive(ctlList, TabPage2, GetType(System.Windows.Forms.NumericUpDown))
      With CType(MyCtrlArr, System.Windows.Forms.NumericUpDown)
        Try
          .Value = sxDat(CInt(.Tag))
        Catch ex As Exception
          .Value = UpDown1.Minimum
        End Try
      End With
    Next

    ' sxDat(12) to sxDat(15) are the I/D masks of groups 1 to 4: a set bit shows "I", a clear bit
    ' shows "D".
    BtnDisplay(azmGrp1D, sxDat(12), "I", "D")
    BtnDisplay(azmGrp2D, sxDat(13), "I", "D")
    BtnDisplay(azmGrp3D, sxDat(14), "I", "D")
    BtnDisplay(azmGrp4D, sxDat(15), "I", "D")

    ' sxDat(7) to sxDat(10) are the B/D masks of the second row of each group.
    BtnDisplay(azmGrp1B, sxDat(7), "B", "D")
    BtnDisplay(azmGrp2B, sxDat(8), "B", "D")
    BtnDisplay(azmGrp3B, sxDat(9), "B", "D")
    BtnDisplay(azmGrp4B, sxDat(10), "B", "D")

    ' Must follow the B-row BtnDisplay calls. A B button whose bit is set in the same group's I/D
    ' mask is blanked and disabled; run in the other order, BtnDisplay would write its letter
    ' back.
    BtnEnabled(azmGrp1B, sxDat(12))
    BtnEnabled(azmGrp2B, sxDat(13))
    BtnEnabled(azmGrp3B, sxDat(14))
    BtnEnabled(azmGrp4B, sxDat(15))

  End Sub

  ''' <summary>
  ''' sw01 to sw08 toggle bits 0 to 7 of sxDat(12). Each is paired with the B-row button of the same
  ''' bit, sw33 to sw40.
  ''' </summary>
  Private Sub sw01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw01.Click
    If sw01.Text = "D" Then
      sw01.Text = "I"
      ' Or 1 sets bit 0. For example, 4 becomes 5.
      sxDat(12) = sxDat(12) Or 1
    Else
      sw01.Text = "D"
      ' 254 is 255 − 1, so this clears only bit 0. For example, 5 And 254 = 4. Every handler here
      ' uses 255 minus its bit value in the same way.
      sxDat(12) = sxDat(12) And 254
    End If
    ' While the D-row button shows I, its B-row partner is blanked and cannot be clicked. Its bit
    ' in sxDat(7) is left as it was, and it shows "D" again once this button returns to D.
    If sw01.Text = "I" Then
      sw33.Text = " "
      sw33.Enabled = False
    Else
      sw33.Text = "D"
      sw33.Enabled = True
    End If
  End Sub

  Private Sub sw02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw02.Click
    If sw02.Text = "D" Then
      sw02.Text = "I"
      ' Bit 1. For example, sxDat(12) = 4 becomes 6; clicking again gives 6 And 253 = 4.
      sxDat(12) = sxDat(12) Or 2
    Else
      sw02.Text = "D"
      sxDat(12) = sxDat(12) And 253
    End If
    If sw02.Text = "I" Then
      sw34.Text = " "
      sw34.Enabled = False
    Else
      sw34.Text = "D"
      sw34.Enabled = True
    End If
  End Sub

  Private Sub sw03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw03.Click
    If sw03.Text = "D" Then
      sw03.Text = "I"
      sxDat(12) = sxDat(12) Or 4
    Else
      sw03.Text = "D"
      sxDat(12) = sxDat(12) And 251
    End If
    If sw03.Text = "I" Then
      sw35.Text = " "
      sw35.Enabled = False
    Else
      sw35.Text = "D"
      sw35.Enabled = True
    End If

  End Sub

  Private Sub sw04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw04.Click
    If sw04.Text = "D" Then
      sw04.Text = "I"
      sxDat(12) = sxDat(12) Or 8
    Else
      sw04.Text = "D"
      sxDat(12) = sxDat(12) And 247
    End If
    If sw04.Text = "I" Then
      sw36.Text = " "
      sw36.Enabled = False
    Else
      sw36.Text = "D"
      sw36.Enabled = True
    End If
  End Sub

  Private Sub sw05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw05.Click
    If sw05.Text = "D" Then
      sw05.Text = "I"
      sxDat(12) = sxDat(12) Or 16
    Else
      sw05.Text = "D"
      sxDat(12) = sxDat(12) And 239
    End If
    If sw05.Text = "I" Then
      sw37.Text = " "
      sw37.Enabled = False
    Else
      sw37.Text = "D"
      sw37.Enabled = True
    End If
  End Sub

  Private Sub sw06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw06.Click
    If sw06.Text = "D" Then
      sw06.Text = "I"
      sxDat(12) = sxDat(12) Or 32
    Else
      sw06.Text = "D"
      sxDat(12) = sxDat(12) And 223
    End If
    If sw06.Text = "I" Then
      sw38.Text = " "
      sw38.Enabled = False
    Else
      sw38.Text = "D"
      sw38.Enabled = True
    End If
  End Sub

  Private Sub sw07_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw07.Click
    If sw07.Text = "D" Then
      sw07.Text = "I"
      sxDat(12) = sxDat(12) Or 64
    Else
      sw07.Text = "D"
      sxDat(12) = sxDat(12) And 191
    End If
    If sw07.Text = "I" Then
      sw39.Text = " "
      sw39.Enabled = False
    Else
      sw39.Text = "D"
      sw39.Enabled = True
    End If
  End Sub

  Private Sub sw08_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw08.Click
    If sw08.Text = "D" Then
      sw08.Text = "I"
      sxDat(12) = sxDat(12) Or 128
    Else
      sw08.Text = "D"
      sxDat(12) = sxDat(12) And 127
    End If
    If sw08.Text = "I" Then
      sw40.Text = " "
      sw40.Enabled = False
    Else
      sw40.Text = "D"
      sw40.Enabled = True
    End If
  End Sub

  ''' <summary>
  ''' sw33 to sw40 toggle bits 0 to 7 of sxDat(7) between "B" and "D". Any text other than "D"
  ''' counts as set, so a blanked button would go to "D" if clicked.
  ''' </summary>
  Private Sub sw33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw33.Click
    If sw33.Text = "D" Then
      sw33.Text = "B"
      sxDat(7) = sxDat(7) Or 1
    Else
      sw33.Text = "D"
      sxDat(7) = sxDat(7) And 254
    End If
  End Sub

  Private Sub sw34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw34.Click
    If sw34.Text = "D" Then
      sw34.Text = "B"
      sxDat(7) = sxDat(7) Or 2
    Else
      sw34.Text = "D"
      sxDat(7) = sxDat(7) And 253
    End If
  End Sub

  Private Sub sw35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw35.Click
    If sw35.Text = "D" Then
      sw35.Text = "B"
      sxDat(7) = sxDat(7) Or 4
    Else
      sw35.Text = "D"
      sxDat(7) = sxDat(7) And 251
    End If
  End Sub

  Private Sub sw36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw36.Click
    If sw36.Text = "D" Then
      sw36.Text = "B"
      sxDat(7) = sxDat(7) Or 8
    Else
      sw36.Text = "D"
      sxDat(7) = sxDat(7) And 247
    End If
  End Sub

  Private Sub sw37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw37.Click
    If sw37.Text = "D" Then
      sw37.Text = "B"
      sxDat(7) = sxDat(7) Or 16
    Else
      sw37.Text = "D"
      sxDat(7) = sxDat(7) And 239
    End If
  End Sub

  Private Sub sw38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw38.Click
    If sw38.Text = "D" Then
      sw38.Text = "B"
      sxDat(7) = sxDat(7) Or 32
    Else
      sw38.Text = "D"
      sxDat(7) = sxDat(7) And 223
    End If
  End Sub

  Private Sub sw39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw39.Click
    If sw39.Text = "D" Then
      sw39.Text = "B"
      sxDat(7) = sxDat(7) Or 64
    Else
      sw39.Text = "D"
      sxDat(7) = sxDat(7) And 191
    End If
  End Sub

  ''' <summary>
  ''' Highest bit of sxDat(7). And 127 clears only bit 7, so 200 becomes 72.
  ''' </summary>
  Private Sub sw40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw40.Click
    If sw40.Text = "D" Then
      sw40.Text = "B"
      sxDat(7) = sxDat(7) Or 128
    Else
      sw40.Text = "D"
      sxDat(7) = sxDat(7) And 127
    End If
  End Sub

  ''' <summary>
  ''' sw09 to sw16 follow the same scheme as sw01 to sw08, but on sxDat(13), and each governs its
  ''' partner among sw41 to sw48.
  ''' </summary>
  Private Sub sw09_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw09.Click
    If sw09.Text = "D" Then
      sw09.Text = "I"
      sxDat(13) = sxDat(13) Or 1
    Else
      sw09.Text = "D"
      sxDat(13) = sxDat(13) And 254
    End If
    If sw09.Text = "I" Then
      sw41.Text = " "
      sw41.Enabled = False
    Else
      sw41.Text = "D"
      sw41.Enabled = True
    End If
  End Sub

  Private Sub sw10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw10.Click
    If sw10.Text = "D" Then
      sw10.Text = "I"
      sxDat(13) = sxDat(13) Or 2
    Else
      sw10.Text = "D"
      sxDat(13) = sxDat(13) And 253
    End If
    If sw10.Text = "I" Then
      sw42.Text = " "
      sw42.Enabled = False
    Else
      sw42.Text = "D"
      sw42.Enabled = True
    End If
  End Sub

  Private Sub sw11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw11.Click
    If sw11.Text = "D" Then
      sw11.Text = "I"
      sxDat(13) = sxDat(13) Or 4
    Else
      sw11.Text = "D"
      sxDat(13) = sxDat(13) And 251
    End If
    If sw11.Text = "I" Then
      sw43.Text = " "
      sw43.Enabled = False
    Else
      sw43.Text = "D"
      sw43.Enabled = True
    End If
  End Sub

  Private Sub sw12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw12.Click
    If sw12.Text = "D" Then
      sw12.Text = "I"
      sxDat(13) = sxDat(13) Or 8
    Else
      sw12.Text = "D"
      sxDat(13) = sxDat(13) And 247
    End If
    If sw12.Text = "I" Then
      sw44.Text = " "
      sw44.Enabled = False
    Else
      sw44.Text = "D"
      sw44.Enabled = True
    End If
  End Sub

  Private Sub sw13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw13.Click
    If sw13.Text = "D" Then
      sw13.Text = "I"
      sxDat(13) = sxDat(13) Or 16
    Else
      sw13.Text = "D"
      sxDat(13) = sxDat(13) And 239
    End If
    If sw13.Text = "I" Then
      sw45.Text = " "
      sw45.Enabled = False
    Else
      sw45.Text = "D"
      sw45.Enabled = True
    End If
  End Sub

  Private Sub sw14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw14.Click
    If sw14.Text = "D" Then
      sw14.Text = "I"
      sxDat(13) = sxDat(13) Or 32
    Else
      sw14.Text = "D"
      sxDat(13) = sxDat(13) And 223
    End If
    If sw14.Text = "I" Then
      sw46.Text = " "
      sw46.Enabled = False
    Else
      sw46.Text = "D"
      sw46.Enabled = True
    End If
  End Sub

  Private Sub sw15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw15.Click
    If sw15.Text = "D" Then
      sw15.Text = "I"
      sxDat(13) = sxDat(13) Or 64
    Else
      sw15.Text = "D"
      sxDat(13) = sxDat(13) And 191
    End If
    If sw15.Text = "I" Then
      sw47.Text = " "
      sw47.Enabled = False
    Else
      sw47.Text = "D"
      sw47.Enabled = True
    End If
  End Sub

  Private Sub sw16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw16.Click
    If sw16.Text = "D" Then
      sw16.Text = "I"
      sxDat(13) = sxDat(13) Or 128
    Else
      sw16.Text = "D"
      sxDat(13) = sxDat(13) And 127
    End If
    If sw16.Text = "I" Then
      sw48.Text = " "
      sw48.Enabled = False
    Else
      sw48.Text = "D"
      sw48.Enabled = True
    End If
  End Sub

  ''' <summary>
  ''' sw41 to sw48 toggle bits 0 to 7 of sxDat(8), the B/D mask of group 2. They can be clicked only
  ''' while the matching sw09 to sw16 button shows D.
  ''' </summary>
  Private Sub sw41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw41.Click
    If sw41.Text = "D" Then
      sw41.Text = "B"
      sxDat(8) = sxDat(8) Or 1
    Else
      sw41.Text = "D"
      sxDat(8) = sxDat(8) And 254
    End If
  End Sub

  Private Sub sw42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw42.Click
    If sw42.Text = "D" Then
      sw42.Text = "B"
      sxDat(8) = sxDat(8) Or 2
    Else
      sw42.Text = "D"
      sxDat(8) = sxDat(8) And 253
    End If
  End Sub

  Private Sub sw43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw43.Click
    If sw43.Text = "D" Then
      sw43.Text = "B"
      sxDat(8) = sxDat(8) Or 4
    Else
      sw43.Text = "D"
      sxDat(8) = sxDat(8) And 251
    End If
  End Sub

  Private Sub sw44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw44.Click
    If sw44.Text = "D" Then
      sw44.Text = "B"
      sxDat(8) = sxDat(8) Or 8
    Else
      sw44.Text = "D"
      sxDat(8) = sxDat(8) And 247
    End If
  End Sub

  Private Sub sw45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw45.Click
    If sw45.Text = "D" Then
      sw45.Text = "B"
      sxDat(8) = sxDat(8) Or 16
    Else
      sw45.Text = "D"
      sxDat(8) = sxDat(8) And 239
    End If
  End Sub

  Private Sub sw46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw46.Click
    If sw46.Text = "D" Then
      sw46.Text = "B"
      sxDat(8) = sxDat(8) Or 32
    Else
      sw46.Text = "D"
      sxDat(8) = sxDat(8) And 223
    End If
  End Sub

  Private Sub sw47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw47.Click
    If sw47.Text = "D" Then
      sw47.Text = "B"
      sxDat(8) = sxDat(8) Or 64
    Else
      sw47.Text = "D"
      sxDat(8) = sxDat(8) And 191
    End If
  End Sub

  Private Sub sw48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw48.Click
    If sw48.Text = "D" Then
      sw48.Text = "B"
      sxDat(8) = sxDat(8) Or 128
    Else
      sw48.Text = "D"
      sxDat(8) = sxDat(8) And 127
    End If
  End Sub

  ''' <summary>
  ''' sw17 to sw24 toggle bits 0 to 7 of sxDat(14), the I/D mask of group 3, and each governs its
  ''' partner among sw49 to sw56.
  ''' </summary>
  Private Sub sw17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw17.Click
    If sw17.Text = "D" Then
      sw17.Text = "I"
      sxDat(14) = sxDat(14) Or 1
    Else
      sw17.Text = "D"
      sxDat(14) = sxDat(14) And 254
    End If
    ' Only the partner's text and Enabled state change here. The group 3 B mask is not written by
    ' this handler.
    If sw17.Text = "I" Then
      sw49.Text = " "
      sw49.Enabled = False
    Else
      sw49.Text = "D"
      sw49.Enabled = True
    End If
  End Sub

  Private Sub sw18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw18.Click
    If sw18.Text = "D" Then
      sw18.Text = "I"
      sxDat(14) = sxDat(14) Or 2
    Else
      sw18.Text = "D"
      sxDat(14) = sxDat(14) And 253
    End If
    If sw18.Text = "I" Then
      sw50.Text = " "
      sw50.Enabled = False
    Else
      sw50.Text = "D"
      sw50.Enabled = True
    End If
  End Sub

  Private Sub sw19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw19.Click
    If sw19.Text = "D" Then
      sw19.Text = "I"
      sxDat(14) = sxDat(14) Or 4
    Else
      sw19.Text = "D"
      sxDat(14) = sxDat(14) And 251
    End If
    If sw19.Text = "I" Then
      sw51.Text = " "
      sw51.Enabled = False
    Else
      sw51.Text = "D"
      sw51.Enabled = True
    End If
  End Sub

  Private Sub sw20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw20.Click
    If sw20.Text = "D" Then
      sw20.Text = "I"
      sxDat(14) = sxDat(14) Or 8
    Else
      sw20.Text = "D"
      sxDat(14) = sxDat(14) And 247
    End If
    If sw20.Text = "I" Then
      sw52.Text = " "
      sw52.Enabled = False
    Else
      sw52.Text = "D"
      sw52.Enabled = True
    End If
  End Sub

  Private Sub sw21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw21.Click
    If sw21.Text = "D" Then
      sw21.Text = "I"
      sxDat(14) = sxDat(14) Or 16
    Else
      sw21.Text = "D"
      sxDat(14) = sxDat(14) And 239
    End If
    If sw21.Text = "I" Then
      sw53.Text = " "
      sw53.Enabled = False
    Else
      sw53.Text = "D"
      sw53.Enabled = True
    End If
  End Sub

  Private Sub sw22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw22.Click
    If sw22.Text = "D" Then
      sw22.Text = "I"
      sxDat(14) = sxDat(14) Or 32
    Else
      sw22.Text = "D"
      sxDat(14) = sxDat(14) And 223
    End If
    If sw22.Text = "I" Then
      sw54.Text = " "
      sw54.Enabled = False
    Else
      sw54.Text = "D"
      sw54.Enabled = True
    End If
  End Sub

  Private Sub sw23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw23.Click
    If sw23.Text = "D" Then
      sw23.Text = "I"
      sxDat(14) = sxDat(14) Or 64
    Else
      sw23.Text = "D"
      sxDat(14) = sxDat(14) And 191
    End If
    If sw23.Text = "I" Then
      sw55.Text = " "
      sw55.Enabled = False
    Else
      sw55.Text = "D"
      sw55.Enabled = True
    End If
  End Sub

  ''' <summary>
  ''' Bit 7 of sxDat(14). Or 128 sets it, so 3 becomes 131.
  ''' </summary>
  Private Sub sw24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw24.Click
    If sw24.Text = "D" Then
      sw24.Text = "I"
      sxDat(14) = sxDat(14) Or 128
    Else
      sw24.Text = "D"
      ' Clears only bit 7. For example, 131 And 127 = 3.
      sxDat(14) = sxDat(14) And 127
    End If
    If sw24.Text = "I" Then
      sw56.Text = " "
      sw56.Enabled = False
    Else
      sw56.Text = "D"
      sw56.Enabled = True
    End If
  End Sub

End Class
