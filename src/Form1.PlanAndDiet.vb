' Keeps a body-weight plan and the daily nutrition targets built from it in step across the form's
' controls. A phase string is chosen from the radio buttons and check boxes, or from the sign of
' the weight difference in TextBox17. setnutrients turns that phase into grams and kcal per
' macronutrient from the daily kcal norm. Height and current and target weight feed BMI, target
' BMI and the difference, while the day count, the calendar date and the weekly rate spinner are
' kept consistent through changedays, changerate and updateTextBoxETA. The shared notamper flag
' makes the recalculating code skip its work while code itself sets controls, so it must be raised
' before such a change and cleared after it. updatekcalIO turns the plan into a daily burn
' requirement or burn limit.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the phase and recomputes the nutrients before syncing the controls. The three base
    ''' phases tick their radio button and enable only their own check boxes. The variant phases
    ''' tick the radio button and set the boxes' Checked state but leave Enabled as it was. A string
    ''' matching no case changes only phase and the nutrients. Ticking a radio button here can raise
    ''' its CheckedChanged handler.
    ''' </summary>
    Private Sub setphase(ByVal s As String)
        phase = s
        setnutrients(s)
        Select Case phase
            Case "NORMAL"
                RadioButton2.Checked = True
                CheckBox6.Enabled = True
                CheckBox5.Enabled = False
                CheckBox4.Enabled = False
                CheckBox2.Enabled = False
                CheckBox1.Enabled = False
            Case "BULK"
                RadioButton1.Checked = True
                CheckBox6.Enabled = False
                CheckBox5.Enabled = True
                CheckBox4.Enabled = False
                CheckBox2.Enabled = False
                CheckBox1.Enabled = False
            Case "DIET"
                RadioButton3.Checked = True
                CheckBox6.Enabled = False
                CheckBox5.Enabled = False
                CheckBox4.Enabled = True
                CheckBox2.Enabled = True
                CheckBox1.Enabled = True
            Case "KETODIET"
                RadioButton3.Checked = True
                CheckBox1.Checked = True
                CheckBox2.Checked = False
                CheckBox4.Checked = False
            Case "LÅGKOLHYDRATSDIET"
                RadioButton3.Checked = True
                CheckBox1.Checked = False
                CheckBox2.Checked = True
                CheckBox4.Checked = False
            Case "ANPASSAD DIET"
                RadioButton3.Checked = True
                CheckBox1.Checked = False
                CheckBox2.Checked = False
                CheckBox4.Checked = True
            Case "ANPASSAD BULK"
                RadioButton1.Checked = True
                CheckBox5.Checked = True
            Case "ANPASSAD NORMAL"
                RadioButton2.Checked = True
                CheckBox6.Checked = True
        End Select
        updateBarPanel1()
    End Sub
    Private Sub setkcallimit(ByVal i As Integer)
        kcal_limit = i
    End Sub
    ''' <summary>
    ''' Every branch resets kcal_limit to kcal_norm, then splits it by energy fractions that sum to
    ''' 1. The fixed phases write their percentages to TextBox12–14, and the ANPASSAD phases read
    ''' them back from there. A string matching no branch keeps the previous grams, which are still
    ''' written out below.
    ''' </summary>
    Private Sub setnutrients(ByVal s As String)
        If s = "NORMAL" Then
            setkcallimit(kcal_norm)
            ' Energy fractions become grams: carbs at carb_kcal, protein at prot_kcal and fat at
            ' fat_kcal.
            ' Example: at 2500 kcal, 30 % protein is 0.3 * 2500 / 4.1 ≈ 183 g.
            protein_g = 0.3 * kcal_limit / prot_kcal
            carbs_g = 0.5 * kcal_limit / carb_kcal
            fat_g = 0.2 * kcal_limit / fat_kcal
            TextBox12.Text = "50"
            TextBox13.Text = "30"
            TextBox14.Text = "20"
        ElseIf s = "BULK" Then
            setkcallimit(kcal_norm)
            protein_g = 0.3 * kcal_limit / prot_kcal
            carbs_g = 0.4 * kcal_limit / carb_kcal
            fat_g = 0.3 * kcal_limit / fat_kcal
            TextBox12.Text = "40"
            TextBox13.Text = "30"
            TextBox14.Text = "30"
        ElseIf s = "DIET" Then
            setkcallimit(kcal_norm)
            protein_g = 0.4 * kcal_limit / prot_kcal
            carbs_g = 0.35 * kcal_limit / carb_kcal
            fat_g = 0.25 * kcal_limit / fat_kcal
            TextBox12.Text = "35"
            TextBox13.Text = "40"
            TextBox14.Text = "25"
        ElseIf s = "LÅGKOLHYDRATSDIET" Then
            setkcallimit(kcal_norm)
            protein_g = 0.6 * kcal_limit / prot_kcal
            carbs_g = 0.1 * kcal_limit / carb_kcal
            fat_g = 0.3 * kcal_limit / fat_kcal
            TextBox12.Text = "10"
            TextBox13.Text = "60"
            TextBox14.Text = "30"
        ElseIf s = "KETODIET" Then
            setkcallimit(kcal_norm)
            protein_g = 0.3 * kcal_limit / prot_kcal
            ' Keto has no carbohydrate share at all, so carbs_g is always 0 here.
            carbs_g = 0 * kcal_limit / carb_kcal
            fat_g = 0.7 * kcal_limit / fat_kcal
            TextBox12.Text = "0"
            TextBox13.Text = "30"
            TextBox14.Text = "70"
        ElseIf s.StartsWith("ANPASSAD") Then
            setkcallimit(kcal_norm)
            Dim cE As Double
            Dim fE, pE As Double
            Try
                cE = min(100, CDbl(TextBox12.Text)) / 100
                pE = min(100, CDbl(TextBox13.Text)) / 100
                fE = min(100, CDbl(TextBox14.Text)) / 100
            Catch ex As Exception
                Exit Sub
            End Try
            protein_g = pE * kcal_limit / prot_kcal
            carbs_g = cE * kcal_limit / carb_kcal
            fat_g = fE * kcal_limit / fat_kcal
        End If


        ' The grams are written unrounded through implicit conversion to text.
        TextBox4.Text = carbs_g
        TextBox5.Text = protein_g
        TextBox6.Text = fat_g

        ' Kcal per nutrient is rebuilt from the grams, so each equals its fraction times
        ' kcal_limit. The total in TextBox10 equals kcal_limit whenever the fractions sum to 1,
        ' e.g. DIET 0.35 + 0.4 + 0.25.
        TextBox1.Text = carbs_g * carb_kcal
        TextBox2.Text = protein_g * prot_kcal
        TextBox3.Text = fat_g * fat_kcal
        TextBox10.Text = carbs_g * carb_kcal + protein_g * prot_kcal + fat_g * fat_kcal
    End Sub
    ''' <summary>
    ''' Writing TextBox11 raises its TextChanged, which parses the value again, recomputes nutrients
    ''' and moves the trackbar.
    ''' </summary>
    Private Sub setkcalnorm(ByVal i As Integer)
        kcal_norm = i
        TextBox11.Text = i
    End Sub
    ''' <summary>
    ''' Builds the phase from the controls, doing nothing while notamper is set. Keto wins over
    ''' low-carb if both are ticked. A diet with neither box ticked falls back to plain DIET.
    ''' </summary>
    Private Sub updatephase()


        If notamper Then Exit Sub

        If RadioButton1.Checked = True Then
            setphase("BULK")
        ElseIf RadioButton2.Checked = True Then
            setphase("NORMAL")
        ElseIf RadioButton3.Checked = True Then
            If CheckBox1.Checked = True Then
                setphase("KETODIET")
            ElseIf CheckBox2.Checked = True Then
                setphase("LÅGKOLHYDRATSDIET")
            Else
                setphase("DIET")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Height is entered in cm and converted to metres, e.g. 180 cm and 81 kg give 81 / 3.24 = 25.
    ''' A zero height yields BMI 0 instead of a division error. If either field is non-numeric, BMI
    ''' and TextBox7 keep their old values.
    ''' </summary>
    Private Sub updateBMI()
        If IsNumeric(TextBox8.Text) And IsNumeric(TextBox9.Text) Then
            height1 = CDbl(TextBox9.Text) / 100
            weight = CDbl(TextBox8.Text)
            height2 = height1 * height1
            If height2 <> 0 Then
                BMI = weight / height2
            Else : BMI = 0
            End If
            TextBox7.Text = Math.Round(BMI, 2)
        End If
    End Sub
    ''' <summary>
    ''' TextBox16 is only checked for being numeric; the weight used is newweight, stored by
    ''' TextBox16's handler.
    ''' </summary>
    Private Sub updateTargetBMI()
        If IsNumeric(TextBox16.Text) And IsNumeric(TextBox9.Text) Then
            height1 = CDbl(TextBox9.Text) / 100
            height2 = height1 * height1
            If height2 <> 0 Then
                targetBMI = newweight / height2
                TextBox15.Text = Math.Round(newweight / height2, 2)
            Else
                targetBMI = 0
                TextBox15.Text = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' When "keep weight" is chosen but the stored difference says otherwise, shows a message and
    ''' moves the selection to bulk (positive) or diet (negative). An empty difference exits early.
    ''' The radio button set here runs its own handler and checks in turn.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            CheckBox6.Enabled = True
            If TextBox17.Text = "" Then Exit Sub
            If CDbl(TextBox17.Text) > 0 Then
                MsgBox("Du har angett en viktökning på " & Math.Abs(CDbl(TextBox17.Text)) & " kg som mål tidigare, men anger nu att du vill behålla din nuvarande vikt. Gå till fliken 'Viktplan' och ställ in din målvikt där, så kommer rätt träningsfas att ställas in automatiskt.", MsgBoxStyle.Information, "Inkonsekvent viktmål")
                RadioButton1.Checked = True
            End If
            If CDbl(TextBox17.Text) < 0 Then
                MsgBox("Du har angett en viktminskning på " & Math.Abs(CDbl(TextBox17.Text)) & " kg som mål tidigare, men anger nu att du vill behålla din nuvarande vikt. Gå till fliken 'Viktplan' och ställ in din målvikt där, så kommer rätt träningsfas att ställas in automatiskt.", MsgBoxStyle.Information, "Inkonsekvent viktmål")
                RadioButton3.Checked = True
            End If
        Else : CheckBox6.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' For bulk, a negative difference moves the selection to diet and a zero difference moves it
    ''' to normal, each after a message.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            CheckBox5.Enabled = True
            If CDbl(TextBox17.Text) < 0 Then
                MsgBox("Du har angett en viktminskning på " & Math.Abs(CDbl(TextBox17.Text)) & " kg som mål tidigare, men anger nu att du vill öka i vikt. Gå till fliken 'Viktplan' och ställ in din målvikt där, så kommer rätt träningsfas att ställas in automatiskt.", MsgBoxStyle.Information, "Inkonsekvent viktmål")
                RadioButton3.Checked = True
            End If
            If CDbl(TextBox17.Text) = 0 Then
                MsgBox("Du anger att du vill öka i vikt, men du har inte angett någon målvikt ännu. Gå till fliken 'Viktplan' och ställ in din målvikt där, så kommer rätt träningsfas att ställas in automatiskt.", MsgBoxStyle.Information, "Inkonsekvent viktmål")
                RadioButton2.Checked = True
            End If
        Else : CheckBox5.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' For diet, a positive difference moves the selection to bulk and a zero difference moves it
    ''' to normal, each after a message.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            CheckBox1.Enabled = True
            CheckBox2.Enabled = True
            CheckBox4.Enabled = True
            If CDbl(TextBox17.Text) > 0 Then
                MsgBox("Du har angett en viktökning på " & Math.Abs(CDbl(TextBox17.Text)) & " kg som mål tidigare, men anger nu att du vill minska i vikt. Gå till fliken 'Viktplan' och ställ in din målvikt där, så kommer rätt träningsfas att ställas in automatiskt.", MsgBoxStyle.Information, "Inkonsekvent viktmål")
                RadioButton1.Checked = True
            End If
            If CDbl(TextBox17.Text) = 0 Then
                MsgBox("Du anger att du vill minska i vikt, men du har inte angett någon målvikt ännu. Gå till fliken 'Viktplan' och ställ in din målvikt där, så kommer rätt träningsfas att ställas in automatiskt.", MsgBoxStyle.Information, "Inkonsekvent viktmål")
                RadioButton2.Checked = True
            End If
        Else
            CheckBox1.Enabled = False
            CheckBox2.Enabled = False
            CheckBox4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each trackbar step is 250 kcal, so a value of 8 sets a norm of 2000.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        setkcalnorm(TrackBar1.Value * 250)
        setnutrients(phase)
    End Sub

    ''' <summary>
    ''' Calls the day spinner's handler directly, with Nothing for its event args, so days and the
    ''' kcal plan are recomputed.
    ''' </summary>
    Private Sub TextBox9_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        If IsNumeric(TextBox9.Text) Then
            height1 = CDbl(TextBox9.Text)
            updateBMI()
            updateTargetBMI()
            NumericUpDown1_ValueChanged(Me, Nothing)
        End If
    End Sub

    Private Sub TextBox8_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        If IsNumeric(TextBox8.Text) Then
            ' The weight difference is updated first so changedays below works from the new value.
            updateWdiff()
            updateBMI()
            updateTargetBMI()
            changedays()

        End If
    End Sub




    ''' <summary>
    ''' updatekcalIO reads TextBox11 itself, so it can run before kcal_norm is parsed. Only numeric
    ''' text of at most five characters is taken, and a negative value is made positive.
    ''' </summary>
    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        updatekcalIO()

        If IsNumeric(TextBox11.Text) And TextBox11.Text.Length < 6 Then
            kcal_norm = TextBox11.Text
            If kcal_norm < 0 Then kcal_norm = -kcal_norm
            setnutrients(phase)
            ' CInt rounds to the nearest step, e.g. 2100 / 250 = 8.4 gives 8. A norm above the
            ' trackbar range pins it at Maximum, and one below Minimum leaves it where it is.
            ' Assigning Value from code does not raise Scroll, so this does not loop back into
            ' TrackBar1_Scroll.
            Dim trackstep As Integer = CInt(kcal_norm / 250)
            If TrackBar1.Minimum <= trackstep And TrackBar1.Maximum >= trackstep Then
                TrackBar1.Value = trackstep
            End If
            If trackstep > TrackBar1.Maximum Then TrackBar1.Value = TrackBar1.Maximum

            updateTotalIntag()
        End If
    End Sub



    Private Sub updateTextBoxETA()
        Dim ETAnew As Integer
        ' The selected start date minus today, with TotalDays converted to an Integer when stored.
        Dim ETAspan As TimeSpan = MonthCalendar1.SelectionStart.Subtract(Date.Today)
        ETAnew = ETAspan.TotalDays

        ' A past date gives a negative span and is ignored, as is a date past the day spinner's
        ' Maximum. Setting the day spinner raises its ValueChanged, which re-syncs the calendar and
        ' the kcal plan.
        If ETAnew >= 0 And ETAnew <= NumericUpDown1.Maximum Then
            ETA = ETAnew
            NumericUpDown1.Value = ETAnew
        End If
    End Sub
    ''' <summary>
    ''' MinDate keeps the calendar from offering dates before today. Start and end are both set so
    ''' the selection is a single day, ETA days ahead.
    ''' </summary>
    Private Sub updateCalendarETA()
        If ETA >= 0 Then
            MonthCalendar1.MinDate = Date.Today

            MonthCalendar1.SelectionStart = Today.AddDays(ETA)
            MonthCalendar1.SelectionEnd = Today.AddDays(ETA)
        End If
    End Sub
    ''' <summary>
    ''' Target minus current, so a loss is negative: 70 kg target at 80 kg gives −10. Writing
    ''' TextBox17 raises its TextChanged, which derives the phase again and updates the kcal plan.
    ''' </summary>
    Private Sub updateWdiff()
        If IsNumeric(TextBox16.Text) And IsNumeric(TextBox8.Text) Then
            Wdiff = CDbl(TextBox16.Text) - CDbl(TextBox8.Text)
            TextBox17.Text = Wdiff
        End If
    End Sub

    ''' <summary>
    ''' newweight is stored here for updateTargetBMI, which does not parse TextBox16 itself.
    ''' </summary>
    Private Sub TextBox16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        If IsNumeric(TextBox16.Text) Then
            newweight = CDbl(TextBox16.Text)
            updateWdiff()
            updateTargetBMI()
            changedays()

        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IsNumeric(TextBox17.Text) And TextBox17.Text.Length <= 4 Then
            ETA = TextBox17.Text
            updateCalendarETA()
        End If
    End Sub

    ''' <summary>
    ''' Changing the calendar date flows into the day spinner through updateTextBoxETA.
    ''' </summary>
    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        updateTextBoxETA()
    End Sub

    ''' <summary>
    ''' Days first, then the daily kcal requirement or limit, which divides by the day count.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        changedays()
        updatekcalIO()
    End Sub
    ''' <summary>
    ''' Syncs ETA and the calendar with the day count. Unless notamper is set, it also derives the
    ''' weekly rate as |Wdiff| / days × 7, e.g. 10 kg over 70 days gives 1. A rate outside
    ''' NumericUpDown2's range is not applied, and 0 days gives a rate of 0.
    ''' </summary>
    Private Sub changedays()
        If NumericUpDown1.Value <= NumericUpDown1.Maximum Then
            ETA = NumericUpDown1.Value
            updateCalendarETA()

            If Not notamper Then
                Dim gperw As Double
                If NumericUpDown1.Value = 0 Then
                    gperw = 0
                Else
                    gperw = Math.Abs(Wdiff) / NumericUpDown1.Value * 7
                End If
                If gperw >= NumericUpDown2.Minimum And gperw <= NumericUpDown2.Maximum Then
                    setgperw(gperw)
                    updateCalendarETA()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' While notamper is set, the rate spinner's handler runs changerate, which exits at once, so
    ''' days are not derived back from this rate. Assigning Value throws if the rate is out of
    ''' range, so callers check the range first.
    ''' </summary>
    Private Sub setgperw(ByVal gperw As Double)
        notamper = True
        NumericUpDown2.Value = gperw
        notamper = False
    End Sub
    ''' <summary>
    ''' The day spinner's handler still runs changedays, but notamper makes it skip deriving the
    ''' rate back from the days.
    ''' </summary>
    Private Sub setdays(ByVal days As Double)
        notamper = True
        NumericUpDown1.Value = days
        notamper = False
    End Sub
    ''' <summary>
    ''' −1 marks a non-numeric amount.
    ''' </summary>
    Private Function getmangd() As Double
        If IsNumeric(TextBox18.Text) Then Return CDbl(TextBox18.Text)
        Return -1
    End Function
    Private Function getmangdunit() As String
        ' Anything other than RadioButton4 counts as kcal.
        If RadioButton4.Checked = True Then Return "gram" Else Return "kcal"
    End Function
    ''' <summary>
    ''' Maps the ComboBox1 text to a nutrient value; any other text gives −1.
    ''' </summary>
    Private Function getnutrient() As Integer
        Select Case ComboBox1.Text
            Case "Kolhydrat"
                Return nutrient.carbs
            Case "Protein"
                Return nutrient.protein
            Case "Fett"
                Return nutrient.fat
        End Select
        Return -1
    End Function
    ''' <summary>
    ''' The argument is parsed with CDbl, so non-numeric text throws. Fat uses fat_kcal, and every
    ''' other nutrient gets 4.1.
    ''' </summary>
    Private Function getkcal(ByVal nutrient As String) As Double
        If CDbl(nutrient) = ElviLia.nutrient.fat Then
            Return fat_kcal
        Else
            Return 4.1
        End If
    End Function

    ''' <summary>
    ''' The days are recomputed from the new rate before the nutrients and the bar panel are
    ''' refreshed.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        changerate()
        setnutrients(phase)
        updateBarPanel1()
    End Sub
    ''' <summary>
    ''' Days = |Wdiff| / rate × 7, rounded into an Integer; 10 kg at 0.5 per week gives 140. A
    ''' result outside the day spinner's range leaves the days unchanged.
    ''' </summary>
    Private Sub changerate()
        If notamper Then Exit Sub

        Dim days As Integer
        If NumericUpDown2.Value = 0 Then
            days = 0
        Else
            days = Math.Abs(Wdiff) / NumericUpDown2.Value * 7
        End If
        If days >= NumericUpDown1.Minimum And days <= NumericUpDown1.Maximum Then
            setdays(days)
            updateCalendarETA()
        End If
    End Sub

    Private Sub TextBox17_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        ' Replaces whatever is in the box with the stored Wdiff before the phase and kcal plan are
        ' derived from it.
        TextBox17.Text = Wdiff
        calcphase()
        updatekcalIO()
    End Sub

    ''' <summary>
    ''' For a loss, the daily burn requirement is 7000 × |difference| / days added to the norm. With
    ''' a norm of 2000, −5 over 70 days gives 500 + 2000 = 2500. For a gain, 7000 × difference /
    ''' days is subtracted from the norm to give a burn limit, so +3 over 42 days gives 2000 − 500 =
    ''' 1500. A zero difference shows 0, and 0 days counts the plan part as 0. CheckBox3 subtracts
    ''' NumericUpDown5 from a requirement or adds it to the amount taken off a limit.
    ''' </summary>
    Private Sub updatekcalIO()

        If Not IsNumeric(TextBox11.Text) Then Exit Sub

        Dim value As Double
        If CDbl(TextBox17.Text) < 0 Then
            If NumericUpDown1.Value <> 0 Then
                value = -(7000 * CDbl(TextBox17.Text)) / NumericUpDown1.Value
            Else
                value = 0
            End If
            value += CDbl(TextBox11.Text)
            If CheckBox3.Checked = True Then value -= NumericUpDown5.Value
            CheckBox3.Text = "Dra bort grundförbränning från förbränningskravet"
            Label61.Text = "Förbränningskrav/dag:"
            Label70.Text = "Krav enligt viktplan:"
            TextBox30.Text = Math.Round(value)

        End If
        If CDbl(TextBox17.Text) > 0 Then
            If NumericUpDown1.Value <> 0 Then
                value = 7000 * CDbl(TextBox17.Text) / NumericUpDown1.Value
            Else
                value = 0
            End If
            If CheckBox3.Checked = True Then value += NumericUpDown5.Value
            CheckBox3.Text = "Dra bort grundförbränning från förbränningsmax"
            Label61.Text = "Maxtillåten förbränning:"
            Label70.Text = "Max enligt viktplan:"
            TextBox30.Text = CInt(TextBox11.Text) - Math.Round(value)
        End If
        If CDbl(TextBox17.Text) = 0 Then
            TextBox30.Text = "0"
            CheckBox3.Text = "Dra bort grundförbränning från förbränningskravet"
            Label61.Text = "Förbränningskrav/dag:"
            Label70.Text = "Krav enligt viktplan:"
        End If

        ' The result is copied to TextBox32, and TextBox33 shows it minus TextBox35.
        TextBox32.Text = TextBox30.Text
        TextBox33.Text = CDbl(TextBox32.Text) - CDbl(TextBox35.Text)

        updateBarPanel1()
    End Sub
    ''' <summary>
    ''' notamper is held while the variant boxes are cleared, so code that checks it, such as
    ''' updatephase, does nothing meanwhile.
    ''' </summary>
    Private Sub calcphase()
        Dim p$
        notamper = True
        disableCustomE()
        CheckBox5.Checked = False
        CheckBox6.Checked = False
        CheckBox2.Checked = False
        CheckBox1.Checked = False
        CheckBox4.Checked = False
        notamper = False
        ' Zero keeps weight, a negative difference selects the diet family and a positive one
        ' selects bulk.
        Select Case CDbl(TextBox17.Text)
            Case 0
                p = "NORMAL"
            Case Is < 0
                If CheckBox2.Checked = True Then
                    p = "LÅGKOLHYDRATSDIET"
                ElseIf CheckBox1.Checked = True Then
                    p = "KETODIET"
                Else
                    p = "DIET"
                End If
            Case Is > 0
                p = "BULK"
        End Select
        setphase(p)
    End Sub


    ''' <summary>
    ''' Any error from updateTotalIntag is ignored so the tab switch goes ahead.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            updateTotalIntag()
        Catch ex As Exception
        End Try

        Try
            ' Only while the custom percentages are editable, leaving TabPage2 with a total other
            ' than 100 (e.g. 40 + 30 + 20 = 90) sends the user back to fix TextBox12. Non-numeric
            ' entries throw and are caught, so no message appears.
            If TextBox12.ReadOnly = False And TabControl1.SelectedTab IsNot TabPage2 And CDbl(TextBox12.Text) + CDbl(TextBox13.Text) + CDbl(TextBox14.Text) <> 100 Then
                MsgBox("Summan för den anpassade energiprocentfördelningen måste bli 100!", MsgBoxStyle.Exclamation, "E% ogiltigt")
                TabControl1.SelectedTab = TabPage2
                TextBox12.Focus()
                TextBox12.SelectAll()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim s$, l$
        Dim t$ = "antagligen är i god form!"
        ' Above 25 reads as possibly overweight and below 20 as possibly underweight. Exactly 20
        ' or 25 falls into the default "good shape" text.
        Select Case BMI
            Case Is > 25
                t = "kan vara överviktig."
            Case Is < 20
                t = "kan vara underviktig."
        End Select
        s = "Ditt BMI ligger på ca " & Math.Round(BMI, 2) & ". Det innebär att du " & t
        l = "Body Mass Index (BMI)"
        ' The general BMI explanation is put before the personal sentence built above, and both
        ' are shown together.
        s = "BMI, Body Mass Index är ett mått för att enkelt jämföra vikt- och längdförhållandet. Måttet tar ingen hänsyn till muskelmassa, och kan därför slå fel på personer med mycket sådan." & vbCrLf & vbCrLf & "Ett BMI mindre än 20 kan innebära undervikt." & vbCrLf & vbCrLf & "Ett BMI mellan 20 och 25 anses innebära att man är normalviktig. " & vbCrLf & vbCrLf & "Ett BMI större än 25 kan innebära övervikt." & vbCrLf & vbCrLf & s
        showhelp(l, s)
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim t$ = "antagligen kommer vara i god form!"
        ' Uses the same thresholds as Button1, applied to the target BMI from updateTargetBMI.
        Select Case targetBMI
            Case Is > 25
                t = "kan bli överviktig."
            Case Is < 20
                t = "kan bli underviktig."
        End Select
        Dim s$ = "Ditt önskvärda BMI är satt till " & Math.Round(targetBMI, 2) & ". Det innebär att du " & t
        Dim l$ = "Body Mass Index (BMI)"
        s = "BMI, Body Mass Index är ett mått för att enkelt jämföra vikt- och längdförhållandet. Måttet tar ingen hänsyn till muskelmassa, och kan därför slå fel på personer med mycket muskelmassa." & vbCrLf & vbCrLf & "Ett BMI mindre än 20 kan innebära undervikt." & vbCrLf & vbCrLf & "Ett BMI mellan 20 och 25 anses innebära att man är normalviktig. " & vbCrLf & vbCrLf & "Ett BMI större än 25 kan innebära övervikt." & vbCrLf & vbCrLf & s
        showhelp(l, s)
    End Sub

End Class
