''' <summary>Apply, Restore and the status label, through Form1 and the Bricscad stand-in.</summary>
Module CadTests

    Function Dimension(objectName As String, layer As String, measurement As String, Optional separator As String = ".", Optional prefix As String = "",
                       Optional suffix As String = "", Optional colour As String = "256", Optional override As String = "", Optional xdata As String = "") As String
        Return String.Join(vbTab, "DIMENSION", objectName, layer, measurement, separator, prefix, suffix, colour, override, xdata)
    End Function

    ''' <summary>Writes a drawing with layer "0" and the locked layer "L" and makes it the active one.</summary>
    Function Drawing(ParamArray entities As String()) As String
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllLines(file, {"LAYER" & vbTab & "0" & vbTab & "unlocked", "LAYER" & vbTab & "L" & vbTab & "locked"}.Concat(entities))
        Environment.SetEnvironmentVariable("BRICSCAD_DRAWING", file)
        Return file
    End Function

    Function Entities(file As String) As String()()
        Return IO.File.ReadAllLines(file).Where(Function(l) Not l.StartsWith("LAYER")).Select(Function(l) l.Split(ControlChars.Tab)).ToArray()
    End Function

    ''' <summary>The text overrides of the drawing's entities, joined by "|".</summary>
    Function Texts(file As String) As String
        Return String.Join("|", Entities(file).Select(Function(e) e(8)))
    End Function

    Function Click(button As Button) As String
        Return Boxes(AddressOf button.PerformClick).Single()
    End Function

    Sub ApplyRewritesTexts()
        Dim file = Drawing(Dimension("AcDbRotatedDimension", "0", "875", prefix:="L=", suffix:=" cm"),
                           Dimension("AcDbAlignedDimension", "0", "1236"),
                           Dimension("AcDbRotatedDimension", "0", "1200"),
                           Dimension("AcDbRotatedDimension", "0", "999.6"),
                           Dimension("AcDbRotatedDimension", "L", "500"),
                           Dimension("AcDbRadialDimension", "0", "300"),
                           String.Join(vbTab, "LINE", "AcDbLine", "0", "", "", "", "", "", "", "", "picked"))
        Dim main = ShowMain()
        ' The line picked by the user beforehand is no part of the filtered set that is rewritten.
        Choose({main.RadioButton1, main.CheckBox1, main.RadioButton5, main.RadioButton7, main.CheckBox3}, {main.CheckBox4, main.CheckBox2})
        Same("Objects selected: 6" & vbCrLf & "Objects changed: 4" & vbCrLf & vbCrLf & "Objects on locked layers: 1" & vbCrLf & "Objects that did not match: 1", Click(main.Button1))
        Dim texts = Entities(file).Select(Function(e) e(8)).ToArray()
        Same("L=\A1;87\Q;{\A1;{\H0.750000x;\S5^;}} cm", texts(0), "below one metre in cm, raised")
        Same("\A1;1.23\Q;{\A1;{\H0.750000x;\S6^;}}", texts(1), "from one metre in m, third decimal raised")
        Same("\A1;1.20", texts(2), "two decimals stay plain")
        Same("\A1;1.00", texts(3), "99.96 cm reads 1.00")
        Same("||", texts(4) & "|" & texts(5) & "|" & texts(6), "locked, radial and line left alone")
        Same("", Entities(file)(0)(9), "no colour record with text colour off")
    End Sub

    Sub ApplyWithRoundingAndOtherUnits()
        Dim file = Drawing(Dimension("AcDbRotatedDimension", "0", "87.3"), Dimension("AcDbRotatedDimension", "0", "123.61"))
        Dim main = ShowMain()
        Choose({main.RadioButton2, main.CheckBox1, main.RadioButton6, main.RadioButton8, main.CheckBox4}, {main.CheckBox2})
        Click(main.Button1)
        Same("\A1;87\Q;{\A1;{\H1.000000x;\S25^;}}|\A1;1.23\Q;{\A1;{\H1.000000x;\S5^;}}", Texts(file), "0.1 mm rounded to 2.5 mm")
        file = Drawing(Dimension("AcDbRotatedDimension", "0", "87.3"), Dimension("AcDbRotatedDimension", "0", "123.7"))
        main.RadioButton7.Checked = True
        Click(main.Button1)
        Same("\A1;87\Q;{\A1;{\H1.000000x;\S5^;}}|\A1;1.23\Q;{\A1;{\H1.000000x;\S5^;}}", Texts(file), "1 mm rounded to 5 mm")
        file = Drawing(Dimension("AcDbRadialDimension", "0", "0.875"), Dimension("AcDbRotatedDimension", "0", "1.2"))
        Choose({main.RadioButton3}, {main.CheckBox1, main.CheckBox4, main.CheckBox3})
        Same("Objects selected: 2" & vbCrLf & "Objects changed: 2" & vbCrLf, Click(main.Button1))
        Same("\A1;87.5|\A1;1.20", Texts(file), "metres, nothing raised, every dimension type")
    End Sub

    ''' <summary>The texts follow the dimension's separator, whichever separator the system culture uses.</summary>
    Sub ApplyWithCommaSeparator()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            For Each name In {"de-DE", "en-US"}
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(name)
                Dim file = Drawing(Dimension("AcDbRotatedDimension", "0", "875", ","), Dimension("AcDbRotatedDimension", "0", "1236", ","),
                                   Dimension("AcDbRotatedDimension", "0", "999.6", ","), Dimension("AcDbRotatedDimension", "0", "875", "."))
                Dim main = ShowMain()
                Choose({main.RadioButton1, main.CheckBox1, main.RadioButton4, main.RadioButton7}, {main.CheckBox4, main.CheckBox2})
                Click(main.Button1)
                Same("\A1;87\Q;{\A1;{\H0.500000x;\S5^;}}|\A1;1,23\Q;{\A1;{\H0.500000x;\S6^;}}|\A1;1,00|\A1;87\Q;{\A1;{\H0.500000x;\S5^;}}",
                     Texts(file), name)
            Next
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    Sub ApplyKeepsTheFirstColour()
        Dim file = Drawing(Dimension("AcDbRotatedDimension", "0", "875", colour:="3"),
                           Dimension("AcDbRotatedDimension", "0", "875", colour:="4", xdata:="1001=evdeRen_BauBem|1070=5"))
        Dim main = ShowMain()
        main.CheckBox2.Checked = True
        For Each choice In {({0, 256}), ({1, 0}), ({256, 255})}
            main.ComboBox1.SelectedIndex = choice(0)
            Click(main.Button1)
            Dim entity = Entities(file)
            Same(choice(1) & "|" & choice(1), entity(0)(7) & "|" & entity(1)(7), "colour of list index " & choice(0))
            Same("1001=MELLAREN_iXDim|1070=3", entity(0)(9), "first original colour kept")
            Same("1001=MELLAREN_iXDim|1070=5", entity(1)(9), "older record taken over and cleared")
        Next
    End Sub

    Sub RestoreBringsBackTextsAndColours()
        Dim file = Drawing(Dimension("AcDbRotatedDimension", "0", "875", colour:="1", override:="\A1;87.5", xdata:="1001=MELLAREN_iXDim|1070=256"),
                           Dimension("AcDbRotatedDimension", "0", "875", colour:="2", override:="\A1;87.5"),
                           Dimension("AcDbRotatedDimension", "L", "875", override:="\A1;87.5"),
                           Dimension("AcDbRadialDimension", "0", "875", override:="\A1;87.5") & vbTab & "picked")
        Dim main = ShowMain()
        main.CheckBox3.Checked = True
        Same("Objects selected: 4" & vbCrLf & "Objects restored: 1" & vbCrLf & vbCrLf & "Objects on locked layers: 1" & vbCrLf &
             "Objects that did not match: 1" & vbCrLf & "Objects without a stored record: 1", Click(main.Button2))
        Same("256|| 2|| 256|\A1;87.5| 256|\A1;87.5||picked", String.Join(" ", Entities(file).Select(Function(e) String.Join("|", e.Skip(7)))),
             "colour back, text measured, record gone; locked and radial left alone")
        ' A dimension holding both records ends with the newer colour and is counted once for each.
        file = Drawing(Dimension("AcDbRotatedDimension", "0", "875", colour:="1", override:="x", xdata:="1001=evdeRen_BauBem|1070=5|1001=MELLAREN_iXDim|1070=7"))
        Check(Click(main.Button2).Contains("Objects restored: 2"), "both records counted")
        Same("7||", String.Join("|", Entities(file)(0).Skip(7)), "newer colour, text and records gone")
    End Sub

    Sub StatusLabelNamesBricscadAndDrawing()
        Dim file = Drawing()
        Dim main = ShowMain()
        Same("Bricscad V11 (R17.2)" & vbCrLf & vbCrLf & "Current drawing:" & vbCrLf & Path.GetDirectoryName(file) & "\" & Path.GetFileName(file),
             Boxes(AddressOf main.ToolStripStatusLabel1.PerformClick).Single())
    End Sub

    Sub BricscadMissingOrBusy()
        Dim main = ShowMain()
        Same("A command is still active!", Boxes(Sub() Check(Not main.COMMAND_Connect(), "no command taken")).Single())
        Environment.SetEnvironmentVariable("BRICSCAD_DRAWING", Nothing)
        Same("Bricscad not found!" & vbCrLf & vbCrLf & "Please launch Bricscad V11" & vbCrLf & "and try again!", Click(main.Button1))
        Environment.SetEnvironmentVariable("BRICSCAD_DRAWING", Path.Combine(Path.GetTempPath(), "no-such-drawing.txt"))
        Same("No drawing found!", Click(main.Button2))
        Drawing()
        Same(0, Boxes(Sub() Check(main.CAD_Connect() And main.COMMAND_Connect(), "attached, command taken")).Count)
    End Sub

End Module
