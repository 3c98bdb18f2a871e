''' <summary>
''' A twenty-step setup wizard that asks for height, current weight, target weight, a number of days
''' and a daily kcal intake, then walks through the program's sections one step at a time. Each step
''' is drawn by loadpage, which sets the text, the picture, the button captions and the progress,
''' and shows the number box only on the steps that ask for a value. Button1 saves the box's value
''' into the public field for the current step before moving forward, and Button2 moves back one
''' step. getanswer fills the box again with any value already saved, so answers survive going back
''' and forth. The answers stay in the public fields after the form closes, which happens when
''' Button1 is pressed on the last step.
''' </summary>
Public Class Form9

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        page = 1
        weight = 0
        gweight = 0
        length = 0
        days = 0

        Label4.Text = ""
        ' Keeping the bar's maximum equal to lastpage means a step number from 1 to 20 can be used
        ' directly as the bar value.
        ProgressBar1.Maximum = lastpage

    End Sub

    'sidnummer
    Private page As Int32
    ''' <summary>
    ''' The page count. It must match the designer's ProgressBar maximum.
    ''' </summary>
    Private Const lastpage As Int32 = 20
    'datainmatningsstrukturer
    Public weight As Double
    Public gweight As Double
    Public length As Double
    Public days As Int32
    Public kcal As Int32

    ''' <summary>
    ''' Draws step p. The number box and unit label are hidden first, and only the branch for an
    ''' input step shows them again, so pages 1, 2, 7 and 9 to 20 show no input.
    ''' </summary>
    Private Sub loadpage(ByVal p As Int32)
        page = p
        ' One past lastpage, so Avsluta on the last page closes the form.
        If page = lastpage + 1 Then Me.Close() : Exit Sub
        NumericUpDown1.Visible = False
        ' getanswer returns 0 on steps with no stored field, so the box value is also 0 on those
        ' steps.
        NumericUpDown1.ResetText()
        NumericUpDown1.Value = getanswer(page)
        Label3.Visible = False
        Label4.Visible = True
        Label4.Text = "Steg " & page & "/" & lastpage 'sidnummer
        ' Setting a value outside the bar's Minimum to Maximum range throws; the empty Catch
        ' ignores that and leaves the bar as it was.
        Try : ProgressBar1.Value = p : Catch : End Try 'progressbar
        ' On the last step the caption becomes Avsluta, and its click calls loadpage(lastpage +
        ' 1), which closes the form.
        If page < lastpage Then Button1.Text = "Fortsätt" Else Button1.Text = "Avsluta"
        ' Hiding the back button on step 1 keeps page from ever going below 1.
        If page > 1 Then Button2.Visible = True Else Button2.Visible = False

        If page = 1 Then Label2.Text = "Välkommen till Formfixaren! Den här guiden kommer att hjälpa dig att snabbt komma igång med programmet!" & vbCrLf & vbCrLf & _
        "Guiden kommer att hjälpa dig med följande: " & vbCrLf & vbCrLf & _
        "* Inställning av längd, vikt och målvikt" & vbCrLf & vbCrLf & _
        "* Inställning av måldatum" & vbCrLf & vbCrLf & _
        "* Inställning av kaloriintag" & vbCrLf & vbCrLf & _
        "Du kommer även få en inblick i de olika delarna av programmet." & vbCrLf & vbCrLf & _
        "Klicka på fortsätt för att börja!" : tutimg(0)

        If page = 2 Then Label2.Text = "Formfixaren kan göra upp en viktplan snabbt åt dig om du anger vad du vill väga och när du vill väga det. " & _
         "Det går även att ange en viktförändringstakt istället för ett måldatum. Bilden till vänster kommer under denna guidning att visa var " & _
         "du kan ställa in sakerna som beskrivs." & vbCrLf & vbCrLf & "Klicka på fortsätt." : tutimg(1)

        If page = 3 Then Label2.Text = "Hur lång är du? Ange din längd i fältet nedan och klicka sedan på fortsätt." : _
        NumericUpDown1.Visible = True : Label3.Text = "cm" : Label3.Visible = True : tutimg(2)

        If page = 4 Then Label2.Text = "Hur mycket väger du NU? Ange din vikt i fältet nedan och klicka sedan på fortsätt." : _
        NumericUpDown1.Visible = True : Label3.Text = "kg" : Label3.Visible = True : tutimg(3)

        If page = 5 Then Label2.Text = "Hur mycket VILL du väga? Ange din målvikt i fältet nedan och klicka sedan på fortsätt." : _
        NumericUpDown1.Visible = True : Label3.Text = "kg" : Label3.Visible = True : tutimg(4)

        If page = 6 Then
            If weight <> gweight Then
                ' Suggests a number of days for a change of 0.5 kg per week. For example, 80 kg to
                ' 75 kg gives 5 / 0.5 = 10 weeks, times 7 = 70 days, rounded to one decimal.
                Dim round As Double = Math.Round(CType(Math.Abs(weight - gweight) / 0.5 * 7, Decimal), 1)
                Label2.Text = "Hur snabbt vill du nå din målvikt? För enkelhetens skull gör vi så att du anger hur många dagar" & _
                " viktförändringen ska ta. Senare kan du istället ange kg/vecka eller klicka på ett måldatum direkt i kalendern." & vbCrLf & vbCrLf & _
                "Jag har föreslagit " & round & " dagar, vilket innebär en viktförändring på ca 0,5 kg / vecka." & vbCrLf & vbCrLf & _
                "Mata in i fältet nedan och klicka sedan på fortsätt. "
                ' This overwrites the value set by getanswer, so coming back to step 6 shows the
                ' suggestion again instead of the days entered earlier.
                NumericUpDown1.Value = round
                NumericUpDown1.Visible = True
                Label3.Text = "dagar"
                Label3.Visible = True : tutimg(5)
            Else
                ' The box is set to 0 here, and Button1_Click saves nothing when the value is 0,
                ' so days keeps whatever it held before.
                NumericUpDown1.Value = 0 : NumericUpDown1.Visible = False : Label3.Visible = False
                Label2.Text = "Du har angett samma målvikt som nuvarande vikt. Alltså går vi inte in på någon dietplanering. " & _
                "Vad trevligt att du är nöjd med din vikt!" & vbCrLf & vbCrLf & "Klicka på fortsätt. " : tutimg(5)
            End If
        End If

        If page = 7 Then
            ' The summary reads the fields saved on steps 3 to 6.
            Label2.Text = "OK, låt oss sammanfatta. Du är " & length & " cm, väger " & weight & " kg och vill "
            If gweight <> weight Then Label2.Text &= "på " & days & " dagar nå din målvikt på " & gweight & " kg." _
            Else Label2.Text &= "behålla denna vikt."
            Label2.Text &= vbCrLf & vbCrLf & "Om detta stämmer går vi vidare till nästa avdelning, nämligen kostinställningarna." : tutimg(6)
        End If

        If page = 8 Then
            Label2.Text = "Nu ska vi ställa in hur många tusentals kalorier (kcal) du bör äta varje dag." & vbCrLf & vbCrLf & _
            "Ett enkelt sätt att räkna ut ungefär hur många kcal din kropp kräver i total vila är att multiplicera din vikt med 24. " & _
            "För dig blir det " & weight * 24 & " kcal." & vbCrLf & vbCrLf & _
            "Du kanske vill justera detta (öka det om du rör på dig mycket t.ex.)"
            If gweight <> weight Then Label2.Text &= ", men ju fler kcal du äter desto mer kommer jag kräva att du förbränner också." _
            Else Label2.Text &= "."
            Label2.Text &= vbCrLf & vbCrLf & "Hur många kcal vill du äta per dag?"
            NumericUpDown1.Visible = True
            ' When losing weight or keeping it, the suggestion is the resting need alone. When
            ' gaining, 1000 kcal per kg is spread over the weeks and added to each day. For
            ' example, 70 kg to 75 kg in 70 days gives 5000 / 10 = 500, so the suggestion is 1680
            ' + 500 = 2180.
            If gweight <= weight Then
                NumericUpDown1.Value = weight * 24
            Else
                Dim energy As Double = 1000 * (gweight - weight)
                Dim weeks As Double = days / 7
                ' If days is 0, the division would give an infinite value, and converting it to
                ' Decimal would fail. Using one week avoids this.
                If weeks = 0 Then weeks = 1
                NumericUpDown1.Value = Math.Round(CType(weight * 24 + energy / weeks, Decimal), 1)
            End If
            Label3.Text = "kcal" : Label3.Visible = True

            tutimg(7)
        End If

        ' Shows the kcal value saved on step 8. If that step was left at 0, the value is the
        ' field's earlier value.
        If page = 9 Then Label2.Text = "Vi skulle nu kunna ändra hur många av dessa " & kcal & " kalorier som ska komma från " & _
        "kolhydrater, fett resp. protein. " & vbCrLf & vbCrLf & "Om du skulle vilja dra ner på kolhydrater kan du t.ex. välja alternativet " & _
            "'Lågkolhydrat'." & vbCrLf & vbCrLf & "Just nu lämnar vi dock inställningarna på normalvärdena, vilket i ditt fall innebär " & _
            "att kolhydrater utgör största näringskällan." & vbCrLf & vbCrLf & "Klicka på fortsätt." : tutimg(8)

        If page = 10 Then Label2.Text = "Såja! Jag har fått veta det viktigaste av dig, så alla inställningar kommer vara korrekt " & _
        "inställda när den här guiden avslutas. Men låt mig först ge dig en sammanfattande överblick av de olika delarna av Formfixaren!" & _
        vbCrLf & vbCrLf & "Klicka på fortsätt." : tutimg(9)

        If page = 11 Then Label2.Text = "Startsidan är det första som visas varje gång du startar Formfixaren. Härifrån kan du ladda in " & _
        "eller spara inställningar, dvs dina personliga data, aktuella detaljer för dagen, kosmetiska inställningar m.m." & vbCrLf & vbCrLf & _
        "Ta för vana att alltid spara inställningarna vid avslut om du vill att Formfixaren ska komma ihåg aktuella detaljer." & _
        vbCrLf & vbCrLf & "Klicka på fortsätt." : tutimg(10)

        If page = 12 Then Label2.Text = "I Viktplanen kan du ställa in din längd och vikt. Du kan också ange en förändringstakt " & _
        "(kg/vecka) eller ett måldatum för aktuell diet." & vbCrLf & vbCrLf & "När du avslutar den här guiden kommer du att upptäcka att " & _
        "jag fört in de värden du angett hit." & vbCrLf & vbCrLf & "Klicka på fortsätt." : tutimg(11)

        If page = 13 Then Label2.Text = "Under Kost ställer du in hur många kcal du vill äta, så ser du direkt hur många kcal du måste " & _
        "förbränna för att din viktplan ska kunna följas." & vbCrLf & vbCrLf & "Som jag nämnde i steg 9 kan du genom att fylla i önskade " & _
        "kostalternativ specificera hur stor del av ditt totala intag som kolhydrater, protein resp. fett ska utgöra." & vbCrLf & vbCrLf & _
        "Klicka på fortsätt." : tutimg(12)

        If page = 14 Then Label2.Text = "I Viktloggen kan du lägga till din vikt efter varje ny invägning. Du kan även välja att se din " & _
        "viktförändring i diagramform, ordnat efter datum, vilket ger en enkel grafisk överblick över dina framsteg." & vbCrLf & vbCrLf & _
        "Klicka på fortsätt." : tutimg(13)

        If page = 15 Then Label2.Text = "Via Dagens Intag kan du se och justera ditt matintag. I övre delen av fönstret listas " & _
        "dagens intag hittills, och i nedre delen visas tidigare dagar som intag finns registrerat för. Aktuella maträtter du intagit " & _
        "under dagen finns att beskåda under 'Matdetaljer'." & vbCrLf & vbCrLf & "Du kan på liknande sätt som med viktloggen se statistik " & _
        "över ditt matintag (kcal, kolhydrater, protein, fett) i detalj- eller diagramform." & vbCrLf & vbCrLf & "Klicka på fortsätt." : tutimg(14)

        If page = 16 Then Label2.Text = "Via Dagens Träning kan du se hur mycket du tränat för dagen. I övre delen av fönstret listas " & _
        "hur många kalorier du förbrukat under dagen hittills. I nedre delen visas tidigare dagar som träning finns registrerat för. " & vbCrLf & vbCrLf & _
        "Du kan här på liknande sätt som tidigare se statistik över din träning och kaloriförbrukning i detalj- eller diagramform." & vbCrLf & vbCrLf & _
        "Klicka på fortsätt." : tutimg(15)

        If page = 17 Then Label2.Text = "I Livsmedelsförteckningen hittar du näringsinformation för en stor mängd olika livsmedel, " & _
        "inklusive kosttillskott och måltidsersättare. " & vbCrLf & vbCrLf & "Här kan du också själv lägga till näringsdata för nya " & _
        "livsmedel när du upptäcker att något saknas. När du vill hålla koll på ditt intag kan du ange en portionsstorlek av ett livsmedel " & _
        "och automatiskt addera resulterande kalorier till dagens intag. Du kan även komponera egna favoritmåltider härifrån." & vbCrLf & _
        vbCrLf & "Klicka på fortsätt." : tutimg(16)

        If page = 18 Then Label2.Text = "Under Träningsformer hittar du uppskattade förbränningsvärden för olika typer av träning. " & _
        "Även här kan du själv lägga till egna uppgifter." & vbCrLf & vbCrLf & _
        "Vid utförd träning anger du längden på ditt träningspass så kommer automatiskt rätt mängd kalorier att föras in som förbrukade " & _
        "under Dagens Träning." & vbCrLf & vbCrLf & "Klicka på fortsätt." : tutimg(17)

        If page = 19 Then Label2.Text = "Sista delen av programmet är träningsdagboken. Här kan du skriva in kommentarer och resultat till dina träningspass " & _
        "eller andra aktiviteter. Det kan vara hur snabbt du sprang 60m, hur många kg du lyft i en övning på gymmet eller dylikt. " & _
        vbCrLf & vbCrLf & "Därefter kan du välja en aktivitet du bokfört och grafiskt se i diagramform hur dina resultat har förändrats med tiden. " & _
        vbCrLf & vbCrLf & "Klicka på fortsätt." : tutimg(18)

        If page = lastpage Then Label2.Text = "Såja! Du kom igenom hela guiden! Nu ska du alltså själv använda programmet. " & _
        "Om det verkar avancerat så har jag tre bra avslutande tips: " & vbCrLf & vbCrLf & _
        "* Klicka på frågeteckenknapparna. De ger lite mer information kring de kontroller som de är placerade bredvid." & vbCrLf & vbCrLf & _
        "* Använd menyerna. Inställningarna där kan underlätta för dig." & vbCrLf & vbCrLf & _
        "* Besök hemsidan om du inte hittar svar på det du undrar (finns länk via Hjälp-menyn)." & vbCrLf & vbCrLf & _
        "Lycka till!" : tutimg(19)
    End Sub

    ''' <summary>
    ''' Loads tutorial\tut&lt;i&gt;.jpg relative to the current directory. Callers pass page minus
    ''' 1. If loading fails, a warning box appears every time a step is drawn, and the previous
    ''' picture stays.
    ''' </summary>
    Private Sub tutimg(ByVal i As Int32)
        Try : PictureBox1.Image = New Bitmap(IO.Path.Combine("tutorial", "tut" & i & ".jpg")) : Catch ex As Exception : _
        MsgBox("Kunde inte hitta bilderna för kom igång-guiden!", MsgBoxStyle.Exclamation, "Bilder saknas!") : End Try
    End Sub

    ''' <summary>
    ''' The constructor only sets the field, and the first step is drawn here.
    ''' </summary>
    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadpage(1)
    End Sub

    ''' <summary>
    ''' Saves the box value into the field for an input step, then moves forward. A value of 0 is
    ''' never saved, so leaving the box at 0 keeps the earlier answer and still moves on.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If NumericUpDown1.Value <> 0 Then
            Try
                ' GoTo nexte leaves the Try as soon as one step matches, which skips the remaining
                ' checks.
                If page = 3 Then length = NumericUpDown1.Value : GoTo nexte
                If page = 4 Then weight = NumericUpDown1.Value : GoTo nexte
                If page = 5 Then gweight = NumericUpDown1.Value : GoTo nexte
                ' days is Int32, so the Decimal value is rounded to a whole number using
                ' round-half-to-even, for example 70.5 becomes 70. A value too large for Int32
                ' ends up in the Catch below.
                If page = 6 Then days = NumericUpDown1.Value : GoTo nexte
                If page = 8 Then kcal = NumericUpDown1.Value : GoTo nexte

            Catch ex As Exception
                MsgBox("Ogiltigt värde angivit. Ändra och försök igen.", MsgBoxStyle.Exclamation, "Kom igång-guide")
                Exit Sub
            End Try
nexte:
        End If
        loadpage(page + 1)
    End Sub

    ''' <summary>
    ''' Returns the saved answer for steps 3, 4, 5, 6 and 8. Any other step gets the function's
    ''' default of 0. days and kcal are widened to Double.
    ''' </summary>
    Private Function getanswer(ByVal pg As Int32) As Double
        If pg = 3 Then getanswer = length
        If pg = 4 Then getanswer = weight
        If pg = 5 Then getanswer = gweight
        If pg = 6 Then getanswer = days
        If pg = 8 Then getanswer = kcal
    End Function

    ''' <summary>
    ''' Going back does not clear any field, so input steps show the earlier answer again through
    ''' getanswer, except step 6.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        loadpage(page - 1)
    End Sub

End Class
