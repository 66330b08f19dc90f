''' <summary>
''' Edits the application's settings. On load, the form paints itself in the stored colours, shows
''' the first of three panels and copies each value from AppSettings into a control. The user
''' switches panels with the three link labels, fills paths through the browse dialogs and picks
''' colours. The colour buttons write the chosen colour straight into AppSettings.Environment.
''' Update copies every control back into AppSettings through SetClassValues, writes the settings
''' with AppSettings.WriteXML and has frmMain reload its collections. SetValues and SetClassValues
''' mirror each other, so a control added to one needs its counterpart in the other.
''' </summary>
Public Class FrmSettings

#Region "Form Loading"

   ''' <summary>
   ''' Runs each time the form opens. Colours come from the stored settings, so a colour picked
   ''' while the form is open shows on the form itself only when it is next loaded.
   ''' </summary>
   Private Sub FrmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      ColourMe()
      PanelControl(1)
      SetValues()
   End Sub

#End Region

#Region "Form Saving"

   Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
      ' Each step gates the next. A declined confirmation, an exception while copying the
      ' controls, or a False from WriteXML stops the chain. So frmMain reloads its collections and
      ' the after-update message appears only once the settings have been written.
      If Messages.BeforeUpdate("") Then
         If SetClassValues() Then
            If AppSettings.WriteXML Then
               frmMain.LoadCollections()
               Messages.AfterUpdate("")
            End If
         End If
      End If
   End Sub

#End Region

#Region "Form Browse Dialog Functions"

   Private Sub btnBrowse1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse1.Click
      ' The three data-file boxes share the ofd dialog, and the image-folder and backup boxes
      ' share fbd. A cancelled dialog leaves the box unchanged.
      If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
         txtDataFile1.Text = ofd.FileName
      End If
   End Sub

   Private Sub btnBrowse12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse12.Click
      If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
         txtDataFile2.Text = ofd.FileName
      End If
   End Sub

   Private Sub btnBrowse13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse13.Click
      If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
         txtDataFile3.Text = ofd.FileName
      End If
   End Sub

   Private Sub btnBrowse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse2.Click
      If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
         txtImageFolder1.Text = fbd.SelectedPath
      End If
   End Sub

   Private Sub btnBrowse22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse22.Click
      If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
         txtImageFolder2.Text = fbd.SelectedPath
      End If
   End Sub

   Private Sub btnBrowse23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse23.Click
      If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
         txtImageFolder3.Text = fbd.SelectedPath
      End If
   End Sub

#End Region

#Region "Subs and Functions"

   ''' <summary>
   ''' Copies AppSettings into the controls, the reverse of SetClassValues. The view combo gets
   ''' index 1 only when DataView is exactly "Icon List", otherwise index 0. Numeric and index
   ''' settings must already lie within each control's range, since a NumericUpDown Value outside
   ''' Minimum..Maximum, or a SelectedIndex past the item count, throws and stops the load.
   ''' </summary>
   Private Sub SetValues()
      'General Settings
      cboView.SelectedIndex = IIf(AppSettings.Environment.DataView = "Icon List", 1, 0)

      'Collection One Settings
      txtDataFile1.Text = AppSettings.Data.DataPath1
      txtImageFolder1.Text = AppSettings.Data.ImageFolder1
      txtCol1.Text = AppSettings.Data.CollectionName1
      'Collection Two Settings
      txtDataFile2.Text = AppSettings.Data.DataPath2
      txtImageFolder2.Text = AppSettings.Data.ImageFolder2
      txtCol2.Text = AppSettings.Data.CollectionName2
      'Collection Three Settings
      txtDataFile3.Text = AppSettings.Data.DataPath3
      txtImageFolder3.Text = AppSettings.Data.ImageFolder3
      txtCol3.Text = AppSettings.Data.CollectionName3
      'General Settings
      cbxImageCol.Checked = AppSettings.Environment.ShowImageColumn
      cbxLink.Checked = AppSettings.Environment.ShowLinkColumn
      txtImgCol.Text = AppSettings.Environment.ImageColumnMatch
      txtLnkCol.Text = AppSettings.Environment.LinkColumnMatch
      nudOpacity.Value = AppSettings.Environment.Opacity

      'Message Prompting Settings
      cbxDeleteAfter.Checked = AppSettings.MessagePrompts.msgAfterDelete
      cbxDeleteBefore.Checked = AppSettings.MessagePrompts.msgBeforeDelete
      cbxInsertAfter.Checked = AppSettings.MessagePrompts.msgAfterUpdate
      cbxInsertBefore.Checked = AppSettings.MessagePrompts.msgBeforeUpdate
      cbxMove.Checked = AppSettings.Environment.MoveSheetOnBackup
      cbxSaveWarning.Checked = AppSettings.MessagePrompts.msgSaveWarning
      txtBackupFolder.Text = AppSettings.Environment.BackupFolder
      cboState.SelectedIndex = AppSettings.Environment.WindowState
      ' Colours are kept as ARGB integers, and Color.FromArgb(Integer) undoes ToArgb, so opaque
      ' white stored as -1 comes back as white.
      btnBck.BackColor = Color.FromArgb(AppSettings.Environment.BackColour)
      btnFor.BackColor = Color.FromArgb(AppSettings.Environment.ForeColour)
      cbxTip.Checked = AppSettings.Environment.ToolTip
      'Recalibration Values
      nudWdth1.Value = AppSettings.Data.ImageWidth1
      nudWdth2.Value = AppSettings.Data.ImageWidth2
      nudWdth3.Value = AppSettings.Data.ImageWidth3
      nudHght1.Value = AppSettings.Data.ImageHeight1
      nudHght2.Value = AppSettings.Data.ImageHeight2
      nudHght3.Value = AppSettings.Data.ImageHeight3
      cbxRecalibrate.Checked = AppSettings.MessagePrompts.msgRecalibrate
      ' Maps the stored text to an index: "2007" gives 2, "2003" gives 1, and any other text, such
      ' as "XP", gives 0, which SetClassValues saves back as "XP".
      cboConnection.SelectedIndex = IIf(AppSettings.ApplicationData.ConnectionType = "2007", 2, IIf(AppSettings.ApplicationData.ConnectionType = "2003", 1, 0))
   End Sub

   ''' <summary>
   ''' Returns False if any assignment throws, and btnUpdate_Click then writes nothing. The view
   ''' setting is stored as the selected item itself rather than its index, so SetValues recognises
   ''' it again only when that item reads "Icon List".
   ''' </summary>
   Private Function SetClassValues() As Boolean
      'Pick Up All The Form Values And Store Them In The Settings Classes
      Try
         'General Settings
         AppSettings.Environment.DataView = cboView.SelectedItem

         'Collection One Settings
         AppSettings.Data.DataPath1 = txtDataFile1.Text
         AppSettings.Data.CollectionName1 = txtCol1.Text
         AppSettings.Data.ImageFolder1 = txtImageFolder1.Text

         'Collection Two Settings
         AppSettings.Data.DataPath2 = txtDataFile2.Text
         AppSettings.Data.CollectionName2 = txtCol2.Text
         AppSettings.Data.ImageFolder2 = txtImageFolder2.Text

         'Collection Three Settings
         AppSettings.Data.DataPath3 = txtDataFile3.Text
         AppSettings.Data.CollectionName3 = txtCol3.Text
         AppSettings.Data.ImageFolder3 = txtImageFolder3.Text

         'General Settings
         AppSettings.Environment.ShowImageColumn = cbxImageCol.Checked
         AppSettings.Environment.ShowLinkColumn = cbxLink.Checked
         AppSettings.Environment.Opacity = nudOpacity.Value
         AppSettings.Environment.ImageColumnMatch = txtImgCol.Text
         AppSettings.Environment.LinkColumnMatch = txtLnkCol.Text

         'Message Prompting Settings
         AppSettings.MessagePrompts.msgAfterDelete = cbxDeleteAfter.Checked
         AppSettings.MessagePrompts.msgAfterUpdate = cbxInsertAfter.Checked
         AppSettings.MessagePrompts.msgBeforeDelete = cbxDeleteBefore.Checked
         AppSettings.MessagePrompts.msgBeforeUpdate = cbxInsertBefore.Checked
         AppSettings.MessagePrompts.msgSaveWarning = cbxSaveWarning.Checked
         AppSettings.Environment.BackupFolder = txtBackupFolder.Text
         AppSettings.Environment.MoveSheetOnBackup = cbxMove.Checked
         ' Stored as the combo's index, which SetValues assigns straight back to SelectedIndex.
         AppSettings.Environment.WindowState = cboState.SelectedIndex
         ' Colours are read from the two swatch buttons' BackColor, which the colour and default
         ' buttons keep in step with AppSettings.
         AppSettings.Environment.BackColour = btnBck.BackColor.ToArgb
         AppSettings.Environment.ForeColour = btnFor.BackColor.ToArgb
         AppSettings.Environment.ToolTip = cbxTip.Checked
         AppSettings.Data.ImageHeight1 = nudHght1.Value
         AppSettings.Data.ImageHeight2 = nudHght2.Value
         AppSettings.Data.ImageHeight3 = nudHght3.Value
         AppSettings.Data.ImageWidth1 = nudWdth1.Value
         AppSettings.Data.ImageWidth2 = nudWdth2.Value
         AppSettings.Data.ImageWidth3 = nudWdth3.Value
         AppSettings.MessagePrompts.msgRecalibrate = cbxRecalibrate.Checked
         ' Inverse of the mapping in SetValues: index 0 saves "XP", 1 saves "2003", and 2 or any
         ' other index, including -1 with nothing selected, saves "2007".
         AppSettings.ApplicationData.ConnectionType = IIf(cboConnection.SelectedIndex = 0, "XP", IIf(cboConnection.SelectedIndex = 1, "2003", "2007"))
         Return True
      Catch Ex As Exception
         Return False
      End Try
   End Function

   ''' <summary>
   ''' Shows exactly one of the three panels and borders its link label: 1 is settings, 2 is
   ''' messages, 3 is data. Any other number hides all three panels and clears every border.
   ''' </summary>
   Private Sub PanelControl(ByVal MyPanel As Integer)
      pnlSettings.Visible = IIf(MyPanel = 1, True, False)
      pnlMessage.Visible = IIf(MyPanel = 2, True, False)
      pnlData.Visible = IIf(MyPanel = 3, True, False)
      lnkSettings.BorderStyle = IIf(MyPanel = 1, BorderStyle.FixedSingle, BorderStyle.None)
      lnkMessages.BorderStyle = IIf(MyPanel = 2, BorderStyle.FixedSingle, BorderStyle.None)
      lnkData.BorderStyle = IIf(MyPanel = 3, BorderStyle.FixedSingle, BorderStyle.None)
   End Sub

#End Region

#Region "Form FocusSub Control"

   Private Sub lnkMessages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkMessages.Click
      PanelControl(2)
   End Sub

   Private Sub lnkSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkSettings.Click
      PanelControl(1)
   End Sub

   Private Sub lnkData_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkData.LinkClicked
      PanelControl(3)
   End Sub

#End Region

#Region "Set Column Values"
   ''' <summary>
   ''' Leaving the box empty puts back the match text currently stored in AppSettings, so
   ''' SetClassValues saves that text unchanged.
   ''' </summary>
   Private Sub txtImgCol_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImgCol.Leave
      If txtImgCol.Text = "" Then
         txtImgCol.Text = AppSettings.Environment.ImageColumnMatch
      End If
   End Sub
   ''' <summary>
   ''' Same rule as the image column box: an empty box reverts to the stored link column match.
   ''' </summary>
   Private Sub txtLnkCol_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLnkCol.Leave
      If txtLnkCol.Text = "" Then
         txtLnkCol.Text = AppSettings.Environment.LinkColumnMatch
      End If
   End Sub
#End Region

#Region "Backup Settings"

   Private Sub btnBrowse3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse3.Click
      If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
         txtBackupFolder.Text = fbd.SelectedPath
      End If
   End Sub
#End Region

#Region "Colour Settings"
   ''' <summary>
   ''' Applies the stored background to the form, and the stored foreground to the text of each
   ''' listed button, check box and label and to the link labels' LinkColor. A control left out of
   ''' this list keeps its designer colour.
   ''' </summary>
   Private Sub ColourMe()
      Dim myBck As Color = Color.FromArgb(AppSettings.Environment.BackColour)
      Dim myFor As Color = Color.FromArgb(AppSettings.Environment.ForeColour)
      Me.BackColor = myBck
      btnBrowse1.ForeColor = myFor
      btnBrowse12.ForeColor = myFor
      btnBrowse13.ForeColor = myFor
      btnBrowse2.ForeColor = myFor
      btnBrowse22.ForeColor = myFor
      btnBrowse23.ForeColor = myFor
      btnBrowse3.ForeColor = myFor
      btnExit.ForeColor = myFor
      btnUpdate.ForeColor = myFor
      cbxDeleteAfter.ForeColor = myFor
      cbxDeleteBefore.ForeColor = myFor
      cbxImageCol.ForeColor = myFor
      cbxInsertAfter.ForeColor = myFor
      cbxInsertBefore.ForeColor = myFor
      cbxLink.ForeColor = myFor
      cbxMove.ForeColor = myFor
      cbxSaveWarning.ForeColor = myFor
      cbxTip.ForeColor = myFor
      Label1.ForeColor = myFor
      Label2.ForeColor = myFor
      Label3.ForeColor = myFor
      Label4.ForeColor = myFor
      Label5.ForeColor = myFor
      Label6.ForeColor = myFor
      Label7.ForeColor = myFor
      Label8.ForeColor = myFor
      Label9.ForeColor = myFor
      Label10.ForeColor = myFor
      Label11.ForeColor = myFor
      Label12.ForeColor = myFor
      Label13.ForeColor = myFor
      Label14.ForeColor = myFor
      Label15.ForeColor = myFor
      Label16.ForeColor = myFor
      Label17.ForeColor = myFor
      Label18.ForeColor = myFor
      Label19.ForeColor = myFor
      Label20.ForeColor = myFor
      Label21.ForeColor = myFor
      Label22.ForeColor = myFor
      Label23.ForeColor = myFor
      Label24.ForeColor = myFor
      Label25.ForeColor = myFor
      Label26.ForeColor = myFor
      Label27.ForeColor = myFor
      Label28.ForeColor = myFor
      Label29.ForeColor = myFor
      lnkData.LinkColor = myFor
      lnkMessages.LinkColor = myFor
      lnkSettings.LinkColor = myFor
      lnkPrint.LinkColor = myFor
      cbxRecalibrate.ForeColor = myFor
   End Sub

   Private Sub txtBck_Click(ByVal sender As Object, ByVal e As System.EventArgs)
      If cld.ShowDialog = Windows.Forms.DialogResult.OK Then
         AppSettings.Environment.BackColour = cld.Color.ToArgb
      End If
   End Sub

   ''' <summary>
   ''' The picked colour goes into AppSettings at once and onto the swatch button, whose BackColor
   ''' SetClassValues later reads back. The form's own background stays as it was until ColourMe
   ''' runs on the next load.
   ''' </summary>
   Private Sub btnBck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBck.Click
      If cld.ShowDialog = Windows.Forms.DialogResult.OK Then
         AppSettings.Environment.BackColour = cld.Color.ToArgb
         btnBck.BackColor = cld.Color
      End If
   End Sub

   ''' <summary>
   ''' Same pattern as the background button, for the foreground colour and its swatch.
   ''' </summary>
   Private Sub btnFor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFor.Click
      If cld.ShowDialog = Windows.Forms.DialogResult.OK Then
         AppSettings.Environment.ForeColour = cld.Color.ToArgb
         btnFor.BackColor = cld.Color
      End If
   End Sub
   ''' <summary>
   ''' Resets both colours to the values held in gvForeColour and gvBackColour, updating AppSettings
   ''' and the swatch buttons together as the colour pickers do.
   ''' </summary>
   Private Sub btnDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDef.Click
      AppSettings.Environment.ForeColour = gvForeColour.ToArgb
      AppSettings.Environment.BackColour = gvBackColour.ToArgb
      btnFor.BackColor = gvForeColour
      btnBck.BackColor = gvBackColour
   End Sub
#End Region

   Private Sub pnlData_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlData.Paint

   End Sub
End Class
