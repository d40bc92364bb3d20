''' <summary>
''' Start, close, the tab buttons and the switches of the parameter tabs.
''' </summary>
<Collection("Form1")>
Public Class StartTests

    <Fact>
    Public Sub Start_zeigt_die_Tabs_und_bringt_die_beim_Schliessen_gesicherten_Werte_zurueck()
        ' The first session changes values; ending it must persist them, because the second
        ' session checks them after the settings are reloaded.
        Using S As New Sitzung()
            Assert.Equal({"Spectrum", "Template", "Parameters of CC", "Settings"}, S.F.TabControl1.TabPages.Cast(Of TabPage).Select(Function(t) t.Text).ToArray())
            Assert.Equal({"Spectrum and template", "Results", "Function of CC"}, S.F.TabControl2.TabPages.Cast(Of TabPage).Select(Function(t) t.Text).ToArray())
            ' Startup is expected to record exactly one message, so any other message at startup
            ' fails this assertion.
            Assert.Equal({"database not found"}, S.Meldungen)
            Assert.Equal("6500", S.F.txtFromSpectralRegion.Text)
            S.F.txtFromSpectralRegion.Text = "6510"
            S.F.rbResolution01.Checked = True
            S.F.ChkDate.Checked = True
            S.F.txtPoints.Text = "x"
        End Using
        ' Reload discards the in-memory settings and reads the stored ones, so the second session
        ' sees only values saved when the first session closed.
        Global.HRV_CC_3.My.MySettings.Default.Reload()
        Using S As New Sitzung(Neu:=False)
            Assert.Equal("6510", S.F.txtFromSpectralRegion.Text)
            Assert.True(S.F.rbResolution01.Checked)
            Assert.True(S.F.ChkDate.Checked)
            ' The status label joins the restored start 6510 and the end 6600 as "6510 - 6600".
            Assert.Equal("6510 - 6600", S.F.ToolStripStatusLabel6.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Templateart_und_erweiterte_Parameter_schalten_ihre_Felder()
        Using S As New Sitzung()
            Assert.True(S.F.txtTempRekStunde.Enabled)
            ' The field starts enabled; RadioButton1 disables these fields, and RadioButton2
            ' enables them again.
            S.F.RadioButton1.Checked = True
            Assert.False(S.F.txtTempRekStunde.Enabled)
            Assert.False(S.F.cmdTempAddObserver.Enabled)
            S.F.RadioButton2.Checked = True
            Assert.True(S.F.txtTempRekStunde.Enabled)
            Assert.True(S.F.cmdTempAddObserver.Enabled)

            ' CheckBox1 switches the level fields: checking it enables txtLowLevel, and unchecking
            ' it disables txtHighLevel.
            S.F.CheckBox1.Checked = True
            Assert.True(S.F.txtLowLevel.Enabled)
            S.F.CheckBox1.Checked = False
            Assert.False(S.F.txtHighLevel.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Knoepfe_wechseln_die_Tabs_und_Info_zeigt_die_Version()
        Using S As New Sitzung()
            S.Klick(S.F.cmdParameters)
            ' Index 2 is "Parameters of CC" and index 3 is "Settings", in the tab order checked in
            ' the first test.
            Assert.Equal(2, S.F.TabControl1.SelectedIndex)
            S.Klick(S.F.cmdSettings)
            Assert.Equal(3, S.F.TabControl1.SelectedIndex)
            ' Counting first shows that Info adds exactly one message, whatever startup recorded
            ' before.
            Dim Vorher As Integer = S.Meldungen.Count
            S.Klick(S.F.cmdInfo)
            Assert.Equal(Vorher + 1, S.Meldungen.Count)
            Assert.Contains("Version", S.Meldungen.Last())
        End Using
    End Sub

End Class
