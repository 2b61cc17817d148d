Imports System.IO
Imports System.Data.OleDb
Imports System.Net
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shared by the mark and unmark handlers. Each clears this set and refills it from
    ''' CurrentAdapter under the CurrentTable name before it runs its update command.
    ''' </summary>
    Public CurrentData As New DataSet
    Public CurrentTable As String
    ''' <summary>
    ''' Must be assigned before marking or unmarking. If it is Nothing, the Fill call throws and the
    ''' handler's catch reports only a status error.
    ''' </summary>
    Public CurrentAdapter As OleDbDataAdapter













    ''' <summary>
    ''' Snapshots of the six list boxes' TopIndex values, read again at every SyncTimer tick.
    ''' </summary>
    Dim hh, C71A0, hi, hj, hk, hl As Integer
    Dim hp As Boolean
    ''' <summary>
    ''' Last TopIndex written to all six lists. A snapshot that differs from its matching value here
    ''' means that list was scrolled since the last sync.
    ''' </summary>
    Dim hs, ht, hu, hv, hw, CB1A0 As Integer




    '######################################SYNC SELECTION INDEXES####################################
    '************************************************************************************************
    Private Sub SyncTopIndexes(ByVal e As Object, ByVal o As System.EventArgs) Handles SyncTimer.Tick

        ' Polling stands in for scroll events. On each tick, the first list whose TopIndex moved,
        ' tested in the order below, becomes the source, and the other five are set to it.
        ' Example: all six lists sit at 10 and the user scrolls fwf to 14. The first two tests
        ' match, but hj (14) differs from ht (10), so the other lists jump to 14. Every remembered
        ' value then becomes 14, leaving nothing to do on the next tick.
        hh = fue.TopIndex
        C71A0 = fwh.TopIndex
        hj = fwf.TopIndex
        hi = fwi.TopIndex
        hk = fwc.TopIndex
        hl = fwt.TopIndex

        ' If two lists moved during the same tick, the earlier test wins and the later list is
        ' pulled back to the winner's position.
        If hh <> CB1A0 Then
            fwh.TopIndex = hh
            fwf.TopIndex = hh
            fwi.TopIndex = hh
            fwc.TopIndex = hh
            fwt.TopIndex = hh

            ' Resetting all six remembered values stops the lists just written from being read as
            ' new scrolls on the next tick.
            CB1A0 = hh
            hs = hh
            ht = hh
            hu = hh
            hv = hh
            hw = hh



        ElseIf C71A0 <> hs Then
            fue.TopIndex = C71A0
            fwf.TopIndex = C71A0
            fwi.TopIndex = C71A0
            fwc.TopIndex = C71A0
            fwt.TopIndex = C71A0


            CB1A0 = C71A0
            hs = C71A0
            ht = C71A0
            hu = C71A0
            hv = C71A0
            hw = C71A0


        ElseIf hj <> ht Then
            fue.TopIndex = hj
            fwh.TopIndex = hj
            fwi.TopIndex = hj
            fwc.TopIndex = hj
            fwt.TopIndex = hj


            CB1A0 = hj
            hs = hj
            ht = hj
            hu = hj
            hv = hj
            hw = hj


        ElseIf hi <> hu Then
            fue.TopIndex = hi
            fwf.TopIndex = hi
            fwh.TopIndex = hi
            fwc.TopIndex = hi
            fwt.TopIndex = hi


            CB1A0 = hi
            hs = hi
            ht = hi
            hu = hi
            hv = hi
            hw = hi


        ElseIf hk <> hv Then
            fue.TopIndex = hk
            fwf.TopIndex = hk
            fwi.TopIndex = hk
            fwh.TopIndex = hk
            fwt.TopIndex = hk


            CB1A0 = hk
            hs = hk
            ht = hk
            hu = hk
            hv = hk
            hw = hk


        ElseIf hl <> hw Then
            fue.TopIndex = hl
            fwf.TopIndex = hl
            fwi.TopIndex = hl
            fwh.TopIndex = hl
            fwc.TopIndex = hl


            CB1A0 = hl
            hs = hl
            ht = hl
            hu = hl
            hv = hl
            hw = hl
        End If
    End Sub
    Private Sub CheckForUpdates(ByVal e As Object, ByVal o As System.EventArgs) Handles fwq.Click
        Try
            Dim startupDir, latestVersion As String
            Dim reader As StreamReader
            Dim writer As StreamWriter
            Dim client As WebClient
            Dim answer As Long

            startupDir = Application.StartupPath
            ' The startup folder path is written to a file in that folder before the version
            ' check, so it is written even when the check later fails.
            writer = New StreamWriter(Application.StartupPath & FG04A.B67AA)
            writer.WriteLine(startupDir)
            writer.Close()
            client = New WebClient
            reader = New StreamReader(client.OpenRead(FG04A.C67AA))
            ' Only the first line of the remote text is used as the version.
            latestVersion = reader.ReadLine()
            ' This is a plain string comparison. Any difference counts as an update, including a
            ' remote version lower than the running one.
            If latestVersion <> My.Application.Info.Version.ToString Then
                answer = MsgBox(FG04A.fju & My.Application.Info.Version.ToString & FG04A.fjw & latestVersion & FG04A.fjy, MsgBoxStyle.YesNo, FG04A.fka)
                If answer = vbYes Then
                    frv.Text = FG04A.fkc
                    If (System.IO.File.Exists(Application.StartupPath & FG04A.fke)) = True Then
                        System.IO.File.Delete(Application.StartupPath & FG04A.fkg)
                        client.DownloadFile(FG04A.fki, Application.StartupPath & FG04A.fkk)
                    Else
                        client.DownloadFile(FG04A.fkm, Application.StartupPath & FG04A.B77AA)
                    End If
                    frv.Text = FG04A.C77AA
                    ' With the setting on, the downloaded file is not started here. The flag makes
                    ' FormShown start it and exit once the form is visible.
                    If HasAutoUpdateSetting = True Then
                        'silent mode
                        hp = True 'keeps the program open long enough to finish the silent run
                    Else
                        System.Diagnostics.Process.Start(Application.StartupPath & FG04A.fko)
                        ' ExitThread ends the application's message loop right after the
                        ' downloaded file is started.
                        Application.ExitThread()
                    End If
                End If
            ElseIf HasAutoUpdateSetting = True Then
                'nothing should show up

            Else
                MsgBox(FG04A.fkq, MsgBoxStyle.Information, FG04A.fks)
            End If
            reader.Close()
            client.Dispose()
        Catch ex As Exception
            ' Any failure, such as no network or an unreadable response, shows a fixed message
            ' followed by the full exception text.
            MsgBox(FG04A.fku, MsgBoxStyle.Critical, FG04A.fkw)
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub OpenFromDriveRoot(ByVal e As Object, ByVal o As System.EventArgs) Handles B71AA.Click
        Try
            ' Example: a startup path on drive D gives the root D:\, and the fixed path is
            ' appended to it before the result is started.
            Process.Start(Directory.GetDirectoryRoot(Application.StartupPath).ToString & FG04A.fky)
        Catch ex As Exception
            frv.BackColor = Color.LightYellow
            frv.Text = FG04A.fla & ex.ToString
        End Try

    End Sub
    Private Sub MarkSelected(ByVal e As Object, ByVal o As System.EventArgs) Handles fww.Click, C50AA.Click
        Dim cmd As OleDbCommand
        Dim index, rowsAffected As Integer
        rowsAffected = 0
        index = 0

        Try
            ' Nothing compares equal to an empty string in Visual Basic. So this passes for any
            ' non-empty table name and fails for both an empty and an unset one.
            If CurrentTable <> "" Or CurrentTable <> Nothing Then

                ' fue supplies both the row index and the numeric key. Its selection is kept in
                ' step with fwt by SyncSelectedIndex.
                If fue.SelectedIndex <> -1 Then
                    'fill the dataset again so the user sees the current values
                    CurrentData.Clear()
                    CurrentAdapter.Fill(CurrentData, CurrentTable)
                    index = fue.SelectedIndex

                    ' The command text is built by concatenating the table name, the selected fwf
                    ' item and fue's selected item converted by CInt. A non-numeric fue item makes
                    ' CInt throw, and the catch reports the failure.
                    cmd = New OleDbCommand(FG04A.flc & CurrentTable & FG04A.fle & fwf.SelectedItem.ToString & FG04A.flg & CInt(fue.SelectedItem) & "", cnMain)
                    rowsAffected = cmd.ExecuteNonQuery()
                    frv.Text = FG04A.B87AA & CStr(rowsAffected)
                    ' The marker is written straight into fwt, so the display changes without
                    ' reloading the register. UnmarkSelected writes a space in its place.
                    fwt.Items.Item(index) = "X"

                Else ' end of index of rec to be deleted check
                    frv.BackColor = Color.LightYellow
                    frv.Text = FG04A.C87AA
                End If

            Else ' end of dsn selectdb selection check
                frv.BackColor = Color.LightYellow
                frv.Text = FG04A.fli
            End If
        Catch ex As Exception
            frv.BackColor = Color.LightYellow
            frv.Text = FG04A.flk
        End Try

    End Sub
    Private Sub ShowContextMenu(ByVal e As Object, ByVal o As System.Windows.Forms.MouseEventArgs) Handles fwt.MouseUp
        If o.Button = MouseButtons.Right Then
            ' Location is relative to fwt, which is also the menu's anchor, so the menu opens at
            ' the cursor.
            RegisterMenu.Show(fwt, o.Location)

        End If
    End Sub
    Private Sub SyncSelectedIndex(ByVal e As Object, ByVal o As System.EventArgs) Handles fwt.SelectedIndexChanged
        Try
            ' If fwt's index is past another list's item count, the assignment throws and the
            ' lists after it keep their old selection. An index of -1 clears each selection.
            fue.SelectedIndex = fwt.SelectedIndex
            fwh.SelectedIndex = fwt.SelectedIndex
            fwi.SelectedIndex = fwt.SelectedIndex
            fwc.SelectedIndex = fwt.SelectedIndex
            fwf.SelectedIndex = fwt.SelectedIndex
        Catch ex As Exception
            frv.BackColor = Color.LightYellow
            frv.Text = FG04A.flm
        End Try

    End Sub

    Private Sub UnmarkSelected(ByVal e As Object, ByVal o As System.EventArgs) Handles fwx.Click, fwv.Click
        Dim cmd As OleDbCommand
        Dim index, rowsAffected As Integer
        rowsAffected = 0
        index = 0

        Try
            If CurrentTable <> "" Or CurrentTable <> Nothing Then

                If fue.SelectedIndex <> -1 Then
                    'fill the dataset again so the user sees the current values
                    CurrentData.Clear()
                    CurrentAdapter.Fill(CurrentData, CurrentTable)
                    index = fue.SelectedIndex

                    ' Unlike MarkSelected, this reads fwf by index rather than by SelectedItem.
                    ' Both give the same row while the selections stay in step.
                    cmd = New OleDbCommand(FG04A.flo & CurrentTable & FG04A.flq & fwf.Items.Item(index).ToString & FG04A.fls & CInt(fue.SelectedItem) & "", cnMain)
                    rowsAffected = cmd.ExecuteNonQuery()
                    frv.Text = FG04A.flu & CStr(rowsAffected)
                    fwt.Items.Item(index) = " "

                Else ' end of index of rec to be deleted check
                    frv.BackColor = Color.LightYellow
                    frv.Text = FG04A.flw
                End If

            Else ' end of dsn selectdb selection check
                frv.BackColor = Color.LightYellow
                frv.Text = FG04A.fly
            End If
        Catch ex As Exception
            frv.BackColor = Color.LightYellow
            frv.Text = FG04A.fma
            ' Unlike MarkSelected, this handler also shows the full exception text.
            MsgBox(ex.ToString)
        End Try

    End Sub


    Private Sub OpenAutoBalance(ByVal e As Object, ByVal o As System.EventArgs) Handles BAAAA.Click, fwz.Click
        ' Using disposes the dialog once ShowDialog returns. Because ShowDialog blocks,
        ' FillRegister runs only after the dialog closes.
        Using R As AutoBalance = New AutoBalance
        R.ShowDialog()
        End Using
        Me.FillRegister()
    End Sub

    ''' <summary>
    ''' Runs when the form appears. The silent-mode flag set by CheckForUpdates is tested first and
    ''' takes priority over the C91A0 branch.
    ''' </summary>
    Private Sub FormShown(ByVal e As Object, ByVal o As System.EventArgs) Handles Me.Shown
        'form is visible here
        If hp = True Then
            'silent mode
            System.Diagnostics.Process.Start(Application.StartupPath & FG04A.B97AA)
            ' The flag is cleared before ExitThread, so it triggers this start only once.
            hp = False
            Application.ExitThread()
        ElseIf C91A0 = True Then
            OptionsForm.ShowDialog()
            MsgBox(FG04A.C97AA, MsgBoxStyle.OkOnly)
        End If
    End Sub

End Class
