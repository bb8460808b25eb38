Module StartTests

    Sub Start()
        ' The program's start: My.Application makes Form1 its main form.
        Dim application = iXDim.My.MyProject.Application
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        application.GetType().GetMethod("OnCreateMainForm", flags).Invoke(application, Nothing)
        Dim main As iXDim.Form1 = application.GetType().GetProperty("MainForm", flags).GetValue(application)
        Check(main IsNot Nothing, "Form1 is the main form")
        ShowMain(main)
        Same("iXDim 1.2", main.Text)
        Same("Error at program start!", String.Join("|", StartMessages))
        Check(ExitAsked, "the refused licence check asks the application to exit")
        Check(main.Visible, "the window is shown")
        Same("Apply", main.Button1.Text)
        Same("0.50|0.75|1.00", main.RadioButton4.Text & "|" & main.RadioButton5.Text & "|" & main.RadioButton6.Text)
        Same(257, main.ComboBox1.Items.Count)
        Same("ByLayer|ByBlock|Color 1 (Red)|Color 255", main.ComboBox1.Items(0) & "|" & main.ComboBox1.Items(1) & "|" & main.ComboBox1.Items(2) & "|" & main.ComboBox1.Items(256))
        Dim settings = iXDim.My.MySettings.Default
        Check({main.RadioButton1, main.RadioButton2, main.RadioButton3}(settings.BemEinheit - 1).Checked And
              {main.RadioButton4, main.RadioButton5, main.RadioButton6}(settings.Faktor - 1).Checked And
              {main.RadioButton7, main.RadioButton8}(settings.Genauigkeit - 1).Checked, "unit, factor and precision loaded")
        Same(settings.TextfarbeIndex, main.ComboBox1.SelectedIndex)
        Check(main.RadioButton10.Checked And Not main.RadioButton10.Enabled And Not main.RadioButton9.Enabled, "on-screen selection forced")
    End Sub

    Sub SettingsComeBack()
        Dim main = ShowMain()
        Choose({main.RadioButton1, main.RadioButton6, main.RadioButton8, main.CheckBox4}, {main.CheckBox1})
        main.ComboBox1.SelectedIndex = 7
        main.Location = New Point(123, 45)
        main.Close()
        ' What the application's shutdown saves, the next start reads.
        iXDim.My.MySettings.Default.Save()
        iXDim.My.MySettings.Default.Reload()
        main = ShowMain()
        Check(main.RadioButton1.Checked And main.RadioButton6.Checked And main.RadioButton8.Checked, "mm, factor 1.00, 0.1 mm")
        Check(Not main.CheckBox1.Checked And main.CheckBox4.Checked, "raised digits off, rounding on")
        Same(7, main.ComboBox1.SelectedIndex)
        Same(New Point(123, 45), main.Location)
    End Sub

    Sub OptionToggles()
        Dim main = ShowMain()
        main.CheckBox1.Checked = False
        Check(Not (main.Label1.Enabled Or main.RadioButton4.Enabled Or main.RadioButton5.Enabled Or main.RadioButton6.Enabled), "factor choices off")
        main.CheckBox1.Checked = True
        Check(main.Label1.Enabled And main.RadioButton4.Enabled And main.RadioButton5.Enabled And main.RadioButton6.Enabled, "factor choices on")
        main.CheckBox2.Checked = False
        Check(Not main.ComboBox1.Enabled, "colour list off")
        main.CheckBox2.Checked = True
        Check(main.ComboBox1.Enabled, "colour list on")
        main.CheckBox4.Checked = True
        Check(main.CheckBox4.ForeColor = Color.Red And main.CheckBox4.Font.Bold, "rounding red and bold")
        main.CheckBox4.Checked = False
        Check(main.CheckBox4.ForeColor = Color.Black And Not main.CheckBox4.Font.Bold, "rounding black and regular")
    End Sub

    Sub RoundingBands()
        Dim main As New iXDim.Form1
        For Each band In {({87.24, 87.0}), ({87.25, 87.5}), ({87.74, 87.5}), ({87.75, 88.0})}
            Same(band(1), main.RundenAuf_050(band(0), True), "RundenAuf_050 cm " & band(0))
            Same(band(1) / 100, main.RundenAuf_050(band(0) / 100, False), "RundenAuf_050 m " & band(0) / 100)
        Next
        For Each band In {({87.12, 87.0}), ({87.125, 87.25}), ({87.37, 87.25}), ({87.375, 87.5}), ({87.62, 87.5}), ({87.625, 87.75}), ({87.87, 87.75}), ({87.875, 88.0})}
            Same(band(1), main.RundenAuf_025(band(0), True), "RundenAuf_025 cm " & band(0))
            Same(band(1) / 100, main.RundenAuf_025(band(0) / 100, False), "RundenAuf_025 m " & band(0) / 100)
        Next
    End Sub

    Sub MinimizeAndInfo()
        Dim main = ShowMain()
        main.ToolStripMenuItem_1_Fenster.PerformClick()
        Check(Settled(Function() main.WindowState = FormWindowState.Minimized), "window minimized")
        Dim info = Boxes(AddressOf main.ToolStripMenuItem_2_Info.PerformClick).Single()
        Check(info.StartsWith("iXDim 1.2.3" & vbCrLf & "for Bricscad V11"), "version and CAD in: " & info)
        Check(info.Contains("Copyright © 2010 mellaren"), "copyright in: " & info)
        Check(info.Contains("Registered to:"), "registered user in: " & info)
    End Sub

    Sub UnlockDialogCancels()
        Dim dialog As New iXDim.FormRegistrieren
        Dim labels = ""
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   labels = String.Join("|", dialog.Text, dialog.Label1.Text, dialog.Label3.Text, dialog.Button1.Text, dialog.Button2.Text)
                                   dialog.Button2.PerformClick()
                                 End Sub
        timer.Start()
        dialog.ShowDialog()
        Same("Unlock program|License owner's name:|License key:|Unlock|Cancel", labels)
    End Sub

    Sub ExitSavesSettings()
        Dim main = ShowMain()
        main.RadioButton2.Checked = True
        main.ComboBox1.SelectedIndex = 9
        HoldExit = False
        Try
            main.ToolStripMenuItem_1_Ende.PerformClick()
        Finally
            HoldExit = True
        End Try
        Check(main.IsDisposed, "window closed")
        Same(2, iXDim.My.MySettings.Default.BemEinheit)
        Same(9, iXDim.My.MySettings.Default.TextfarbeIndex)
    End Sub

End Module
