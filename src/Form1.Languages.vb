' Switches the user interface language. One routine reads the saved language code from the
' application settings and rewrites captions on this form's labels, buttons, radio buttons and
' check box, and on controls of the Form2, Form4 and Form6 default instances. Three separate If
' blocks handle the codes IT, EN and DE; any other code leaves every caption as it was. Each block
' also fills the COM-port hint string and the gear-shift wizard completion message, paints the
' matching language button red, and, when CheckBox2 is ticked, swaps the throttle captions for
' banking (lean-angle) captions. Captions change only when the routine runs, so it must be called
' again after the setting or CheckBox2 changes.
Imports System.IO.Ports

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plain public field that the relabelling routine never reads: it takes the language from
    ''' My.Settings.lingua, so assigning this field alone changes no caption.
    ''' </summary>
    Public lingua As String
    ''' <summary>
    ''' Localized text for the end of the gear-shift wizard. Each call to modifica_etichette
    ''' rebuilds it for IT, EN or DE. For any other code it keeps its previous value, which is
    ''' Nothing before the first such call.
    ''' </summary>
    Public messaggio_completamento_wizard_gear_shift As String

    ''' <summary>
    ''' Controls declared WithEvents so handlers can attach through Handles clauses. Several of them
    ''' get their Text from the relabelling routine below.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label


    ''' <summary>
    ''' Rewrites every localizable caption for the language in My.Settings.lingua. The three blocks
    ''' are tested one after another rather than with ElseIf. Each compares the same value with a
    ''' different literal, so at most one runs. Inside a block the general captions come first and
    ''' the CheckBox2 overrides come last, so the override wins for the six controls it touches.
    ''' </summary>
    Public Sub modifica_etichette()

        If My.Settings.lingua = "IT" Then

            ' Localized hint telling the user to press UPDATE and pick the COM port. It is kept in
            ' info_check_com rather than written to a control here.
            info_check_com = "Premere il pulsante UPDATE e selezionare la porta COM"

            Label26.Text = "SENSIBILITA'"
            Label25.Text = "CONTROLLO DI POTENZA"
            Label23.Text = "ZONA MAX APERTURA GAS"
            Label24.Text = "ZONA MIN APERTURA GAS"
            Label27.Text = "IMPULSI RUOTA"
            Label32.Text = "DIMENSIONI RUOTA"
            Label37.Text = "SEGNALE RPM"
            Label38.Text = "CONTROLLO REMOTE"
            Label2.Text = "1° SOGLIA"
            Label3.Text = "2° SOGLIA"
            Label5.Text = "3° SOGLIA"
            Label11.Text = "1° CONTROLLO"
            Label9.Text = "2° CONTROLLO"
            Label7.Text = "3° CONTROLLO"
            ' Label17 and Label21 get the default throttle-end captions here. The CheckBox2 branch
            ' at the end of the block may overwrite them.
            Label17.Text = "Da gas 100% a :"
            Label15.Text = "Riduzione"
            Label44.Text = "sensibilità'"
            Label13.Text = "Riduzione controllo"
            Label21.Text = "Da gas a 0% a :"
            Label19.Text = "Aumento  "
            Label45.Text = "sensibilità'"
            Label30.Text = "ANTERIORE"
            Label28.Text = "POSTERIORE"
            Label35.Text = "ANTERIORE (cm)"
            Label33.Text = "POSTERIORE (cm)"
            Label39.Text = "SPOSTAMENTO SOGLIA"
            ' The two radio buttons describe the RPM signal rate: one pulse per camshaft
            ' revolution versus one pulse per crankshaft revolution.
            RadioButton1.Text = "1 IMPULSO / GIRO DI ALBERO A CAMME"
            RadioButton2.Text = "1 IMPULSO / GIRO DI ALBERO MOTORE"
            Button33.Text = "AZZERA GAS 100%"
            Button34.Text = "AZZERA GAS 0%"
            Button36.Text = "PROGRAMMA ECU"
            Button35.Text = "LEGGI ECU"
            Button37.Text = "AGGIORNA"
            Button38.Text = "APRI"
            Button39.Text = "SALVA COME"
            Button40.Text = "ESCI"
            Button43.Text = "MANUALE"
            Button44.Text = "AVANZATE"
            ' Form2 here, and Form4 and Form6 below, are reached through their VB default
            ' instances. These assignments therefore change the default instance of each form, and
            ' referencing one that does not exist yet creates it.
            Form2.Label2.Text = "FILTRO ANTI WHEELY"
            Form2.Label4.Text = "CONTROLLO ANTI WHEELY"
            CheckBox1.Text = "Config. manuale COM"
            ' Button41 stands for Italian, Button42 for English and Button45 for German. Each
            ' block paints its own button red and the other two black, so after any IT, EN or DE
            ' call exactly one of the three is red.
            Button41.ForeColor = System.Drawing.Color.Red 'valorizza il colore del pulsante selezionato
            Button42.ForeColor = System.Drawing.Color.Black 'valorizza il colore del pulsante selezionato
            Button45.ForeColor = System.Drawing.Color.Black 'valorizza il colore del pulsante selezionato
            ' Form4 offers three choices: rider level, engine-power control level and anti-wheelie
            ' level. Each has three options, explained in the Label1 to Label3 texts that follow.
            Form4.RadioButton1.Text = "Amatore"
            Form4.RadioButton2.Text = "Semi professionista"
            Form4.RadioButton3.Text = "Professionista"
            Form4.RadioButton6.Text = "Minimo"
            Form4.RadioButton5.Text = "Normale"
            Form4.RadioButton4.Text = "Elevato"
            Form4.RadioButton9.Text = "Minimo"
            Form4.RadioButton8.Text = "Normale"
            Form4.RadioButton7.Text = "Massimo"
            ' The first assignment replaces the old text and the following lines append to it, so
            ' calling the routine again does not pile up repeated lines. Every line, the last
            ' included, ends with vbCrLf, which leaves a trailing line break.
            Form4.Label1.Text = "Selezionare il livello del pilota:" & vbCrLf
            Form4.Label1.Text = Form4.Label1.Text & "Amatore = Guida solo in strada" & vbCrLf
            Form4.Label1.Text = Form4.Label1.Text & "Semi professionista = guida in strada e pista" & vbCrLf
            Form4.Label1.Text = Form4.Label1.Text & "Professionista = guida solo in pista" & vbCrLf
            Form4.Label2.Text = "Selezionare il livello di controllo sulla potenza del motore:" & vbCrLf
            Form4.Label2.Text = Form4.Label2.Text & "Minimo = poco controllo quando la ruota pattina" & vbCrLf
            Form4.Label2.Text = Form4.Label2.Text & "Normale = controllo normale quando la ruota pattina" & vbCrLf
            Form4.Label2.Text = Form4.Label2.Text & "Elevato = controllo invasivo quando la ruota pattina" & vbCrLf
            Form4.Label3.Text = "Selezionare il livello dell'anti impennamento:" & vbCrLf
            Form4.Label3.Text = Form4.Label3.Text & "Minimo = poco controllo quando la moto impenna" & vbCrLf
            Form4.Label3.Text = Form4.Label3.Text & "Normale = controllo normale quando la moto impenna" & vbCrLf
            Form4.Label3.Text = Form4.Label3.Text & "Massimo = controllo invasivo quando la moto impenna" & vbCrLf
            Form2.Button18.Text = "Wizard - modulo cambio"
            Form2.Button17.Text = "LEGGI ECU"
            Form2.Button10.Text = "PROGRAMMA ECU"
            Form2.Label7.Text = "Dipendenza da velocità"
            Form2.RadioButton1.Text = "Remote control standard"
            Form2.RadioButton2.Text = "Remote control analogico"
            Form2.RadioButton4.Text = "Compressione"
            Form2.RadioButton3.Text = "Estensione"
            ' The Form6 texts are the three wizard steps: connect to the ECU, read the lever
            ' sensor voltage, then write the gear-module setup. Each label's text describes the
            ' step of the button beside it: Label1 with Button3, Label2 with Button4, Label3 with
            ' Button5.
            Form6.Label1.Text = "Assicurarsi di aver acceso la ECU e di aver il cavo USB collegato. Premenre il pulsante sotto per permettere al programma di ricevere dalla ECU i dati necessari alla configurazione del sistema del cambio elettronico"
            Form6.Label2.Text = "Attivare la leva del cambio fino quasi ad ottenere l'inserimento della marcia. Mantenendo la posizione premere il pulsante sotto per rilevare il segnale dal sensore applicato alla leva del cambio."
            Form6.Label3.Text = "Adesso il programma ha tutti i dati per regolare correttamente il sistema di cambio elettronico. Premere il pulsante sotto per fissare i parametri corretti. Ricorda: collega il cavo USB e alimenta la ECU"
            Form6.Button3.Text = "Connettersi alla ECU"
            Form6.Button4.Text = "Rilevare la tensione dal sensore"
            Form6.Button5.Text = "Configurare il modulo cambio"
            ' The message is built in two steps. The first line is assigned with =, which discards
            ' the old message, and the second is appended with +.
            messaggio_completamento_wizard_gear_shift = "Procedura wizard completata correttamente" & vbCrLf
            ' This quotes Button36.Text, so it must come after Button36 is set in this block;
            ' otherwise it would name the caption from the previous language. Traced for IT, the
            ' message ends with: premendo il pulsante ''PROGRAMMA ECU'' nella schermata
            ' principale.
            messaggio_completamento_wizard_gear_shift = messaggio_completamento_wizard_gear_shift + "Per rendere attiva la configurazione programmare la ECU premendo il pulsante ''" + Button36.Text + "'' nella schermata principale."
            ' With CheckBox2 ticked, the two calibration buttons and four zone captions switch
            ' from throttle wording to banking wording. For example, Button33 goes from "AZZERA
            ' GAS 100%" to "AZZERA MOTO DRITTA". When it is unticked, the throttle captions set
            ' above stay.
            If CheckBox2.Checked = True Then
                Button33.Text = "AZZERA MOTO DRITTA"
                Button34.Text = "AZZERA MOTO INCLINATA"
                Label17.Text = "da inclinazione 0% a :"
                Label21.Text = "da inclinazione 100% a :"
                Label23.Text = "ZONA INCLINAZIONE ZERO"
                Label24.Text = "ZONA INCLINAZIONE MASSIMA"
            End If

        End If


        ' English block. It sets the same controls in the same order as the Italian one. A control
        ' added to only one block would keep its old-language caption after a switch to another
        ' language.
        If My.Settings.lingua = "EN" Then

            info_check_com = "Push UPDATE button and select the COM port"
            Label26.Text = "SENSITIVE'"
            Label25.Text = "POWER CONTROL"
            Label23.Text = "GAS WIDE OPENING AREA"
            Label24.Text = "GAS BOTTOM OPENING AREA"
            Label27.Text = "WHEEL PULSES"
            Label32.Text = "WHEEL DIMENSIONS"
            Label37.Text = "RPM SIGNAL"
            Label38.Text = "REMOTE CONTROL"
            Label2.Text = "1° THRESHOLD"
            Label3.Text = "2° THRESHOLD"
            Label5.Text = "3° THRESHOLD"
            Label11.Text = "1° CONTROL"
            Label9.Text = "2° CONTROL"
            Label7.Text = "3° CONTROL"
            Label17.Text = "Gas from 100% to :"
            Label15.Text = "Reduction"
            Label44.Text = "of sensitivity"
            Label13.Text = "Reduction of control"
            Label21.Text = "Gas from 0% to"
            Label19.Text = "Increase"
            Label45.Text = "of sensitivity"
            Label30.Text = "FRONT"
            Label28.Text = "REAR"
            Label35.Text = "FRONT (cm)"
            Label33.Text = "REAR (cm)"
            Label39.Text = "SHIFT OF THRESHOLD"
            RadioButton1.Text = "1 PULSE / CAM SHAFT REV"
            RadioButton2.Text = "1 PULSE / CRANK SHAFT REV"
            Button33.Text = "SET GAS 100%"
            Button34.Text = "SET GAS 0%"
            Button36.Text = "PROGRAM ECU"
            Button35.Text = "READ ECU"
            Button37.Text = "UPDATE"
            Button38.Text = "OPEN"
            Button39.Text = "SAVE AS"
            Button40.Text = "QUIT"
            Button43.Text = "MANUAL"
            Button44.Text = "ADVANCED"
            Form2.Label2.Text = "ANTI WHEELY FILTER"
            Form2.Label4.Text = "ANTI WHEELY CONTROL"
            CheckBox1.Text = "Manual config COM"
            ' English makes Button42 the red button and darkens the other two.
            Button42.ForeColor = System.Drawing.Color.Red 'valorizza il colore del pulsante selezionato
            Button41.ForeColor = System.Drawing.Color.Black 'valorizza il colore del pulsante selezionato
            Button45.ForeColor = System.Drawing.Color.Black 'valorizza il colore del pulsante selezionato
            Form4.RadioButton1.Text = "Amateur"
            Form4.RadioButton2.Text = "Semi profesional"
            Form4.RadioButton3.Text = "Profesional"
            Form4.RadioButton6.Text = "Minimum"
            Form4.RadioButton5.Text = "Normal"
            Form4.RadioButton4.Text = "High"
            Form4.RadioButton9.Text = "Minimum"
            Form4.RadioButton8.Text = "Normal"
            Form4.RadioButton7.Text = "Maximum"
            ' As in the Italian block, the first assignment resets Label1 and the next three lines
            ' append one option each.
            Form4.Label1.Text = "Select the level of ability or rider:" & vbCrLf
            Form4.Label1.Text = Form4.Label1.Text & "Amateur = ride only in street" & vbCrLf
            Form4.Label1.Text = Form4.Label1.Text & "Semi profesional: ride in street and sometimes in track" & vbCrLf
            Form4.Label1.Text = Form4.Label1.Text & "Profesional = ride only in track" & vbCrLf
            Form4.Label2.Text = "Select the level of control on engine power:" & vbCrLf
            Form4.Label2.Text = Form4.Label2.Text & "Minimum = low effect (of traction control) when the tyre slide" & vbCrLf
            Form4.Label2.Text = Form4.Label2.Text & "Normal = normal effect (of traction control) when the tyre slide" & vbCrLf
            Form4.Label2.Text = Form4.Label2.Text & "High = big effect when (of traction control) the tyre slide" & vbCrLf
            Form4.Label3.Text = "Select the level of anti wheely:" & vbCrLf
            Form4.Label3.Text = Form4.Label3.Text & "Minimum = low effect (of traction control) during the wheely" & vbCrLf
            Form4.Label3.Text = Form4.Label3.Text & "Normal = normal effect (of traction control) during the wheely" & vbCrLf
            Form4.Label3.Text = Form4.Label3.Text & "Maximum = big effect (of traction control) during the wheely" & vbCrLf
            Form2.Button18.Text = "Wizard - gear shift"
            Form2.Button17.Text = "READ ECU"
            Form2.Button10.Text = "PROGRAM ECU"
            Form2.Label7.Text = "Dipendence from speed"
            Form2.RadioButton1.Text = "Standard remote control "
            Form2.RadioButton2.Text = "Analog remote control"
            Form2.RadioButton4.Text = "Compression"
            Form2.RadioButton3.Text = "Extension"
            Form6.Label1.Text = "Be sure to switch on the ECU and connect the USB cable. Pressing the button below the program will acquire the necessary data from the ECU to set corectly the gear shift system"
            Form6.Label2.Text = "Actuate the gear shift lever until obtain almost the shift up of the gear. Keeping the position press the button below"
            Form6.Label3.Text = "Now the program has all data requested to fix the correct setup of gear shift system. Press the button below to fix the parameter into the program. Remember: Connect the USB cable and switch on the ECU"
            Form6.Button3.Text = "Connect to the ECU"
            Form6.Button4.Text = "Read the voltage form sensor"
            Form6.Button5.Text = "Set the parameters for gear module"
            messaggio_completamento_wizard_gear_shift = "Wizard procedure completed sucesfully" & vbCrLf
            ' Traced for EN, the second line reads: To activate this configuration please press
            ' the button ''PROGRAM ECU'' in the main screen.
            messaggio_completamento_wizard_gear_shift = messaggio_completamento_wizard_gear_shift + "To activate this configuration please press the button ''" + Button36.Text + "'' in the main screen"
            ' Same banking override as in the Italian block. For example, Label23 becomes "ZERO
            ' BANKING AREA" and Button33 becomes "Initialize zero banking".
            If CheckBox2.Checked = True Then
                Button33.Text = "Initialize zero banking"
                Button34.Text = "Initialize full banking"
                Label17.Text = "banking from 0% to :"
                Label21.Text = "banking from 100% to :"
                Label23.Text = "ZERO BANKING AREA"
                Label24.Text = "FULL BANKING AREA"
            End If

        End If

        ' German block. The COM hint and the wizard completion message stay in English here, but
        ' the message still quotes the German Button36 caption.
        If My.Settings.lingua = "DE" Then

            info_check_com = "Push UPDATE button and select the COM port"
            Label26.Text = "Empfindlichkeit'"
            Label25.Text = "Wirkungsgrad"
            Label23.Text = "Grosse Drosselklappenöffnung"
            Label24.Text = "Kleine Drosselklappenöffnung"
            Label27.Text = "Zahl der Bremsscheibenschrauben"
            Label32.Text = "Radumfang in mm"
            Label37.Text = "Drehzahlsignal"
            Label38.Text = "Fernbedienung"
            Label2.Text = "1° Stufe"
            Label3.Text = "2° Stufe"
            Label5.Text = "3° Stufe"
            Label11.Text = "1° Wirkungsgrad"
            Label9.Text = "2° Wirkungsgrad"
            Label7.Text = "3° Wirkungsgrad"
            Label17.Text = "Gas von 100% auf :"
            Label15.Text = "Reduktion der"
            Label44.Text = "Empfindlichkeit"
            Label13.Text = "Reduzierung des Wirkungsgrades"
            Label21.Text = "Gas von 0% auf:"
            Label19.Text = "Increse der"
            Label45.Text = "Empfindlichkeit"
            Label30.Text = "Vorne"
            Label28.Text = "Hinten"
            Label35.Text = "Vorne (cm)"
            Label33.Text = "Hinten (cm)"
            Label39.Text = "Anhebung der Stufe"
            RadioButton1.Text = "1 Impuls pro Nockenwellenumdrehung"
            RadioButton2.Text = "1 Impuls pro Kurbelwellenumdrehung"
            Button33.Text = "Gasgriff 100% geöffnet"
            Button34.Text = "Gasgriff geschlossen"
            ' Button36 gets "Map senden", which is the name the completion message quotes a few
            ' lines later.
            Button36.Text = "Map senden"
            Button35.Text = "Map holen"
            Button37.Text = "Update"
            Button38.Text = "Öffnen"
            Button39.Text = "Speichern unter"
            Button40.Text = "Beenden"
            Button43.Text = "Manuell"
            Button44.Text = "Fortgeschritten"
            Form2.Label2.Text = "Filtren Kontrolle Kippen"
            Form2.Label4.Text = "Ebene Kontrolle Kippen"
            CheckBox1.Text = "Manual config COM"
            ' German makes Button45 the red button and darkens the other two.
            Button45.ForeColor = System.Drawing.Color.Red 'valorizza il colore del pulsante selezionato
            Button41.ForeColor = System.Drawing.Color.Black 'valorizza il colore del pulsante selezionato
            Button42.ForeColor = System.Drawing.Color.Black 'valorizza il colore del pulsante selezionato
            Form4.RadioButton1.Text = "Amateur"
            Form4.RadioButton2.Text = "Semi profi"
            Form4.RadioButton3.Text = "Profesional"
            Form4.RadioButton6.Text = "Minimum"
            Form4.RadioButton5.Text = "Normal"
            Form4.RadioButton4.Text = "High"
            Form4.RadioButton9.Text = "Minimum"
            Form4.RadioButton8.Text = "Normal"
            Form4.RadioButton7.Text = "Maximum"
            Form4.Label1.Text = "Bitte wählen Sie den Einsatzbereich aus:" & vbCrLf
            Form4.Label1.Text = Form4.Label1.Text & "Amateur = nur im Straßenbetrieb" & vbCrLf
            Form4.Label1.Text = Form4.Label1.Text & "Semi Profi = Straßen- und Rennstreckeneinsatz" & vbCrLf
            Form4.Label1.Text = Form4.Label1.Text & "Professional = ausschliesslicher Rennstreckeneinsatz" & vbCrLf
            ' Same reset-then-append pattern as the other languages, so repeated calls leave
            ' exactly four lines in each Form4 label.
            Form4.Label2.Text = "Bitte wählen Sie den Wirkungsgrad bei eingeschalteter Dallero:" & vbCrLf
            Form4.Label2.Text = Form4.Label2.Text & "Minimum = Geringe Wirkung der Traktionskontrolle" & vbCrLf
            Form4.Label2.Text = Form4.Label2.Text & "Normal = Mittlere Wirkung der Traktionskontrolle" & vbCrLf
            Form4.Label2.Text = Form4.Label2.Text & "High = Höchster Wirkungsgrad der Traktionskontrolle" & vbCrLf
            Form4.Label3.Text = "Bitte wählen Sie den Wirkungsgrad der Wheely Control:" & vbCrLf
            Form4.Label3.Text = Form4.Label3.Text & "Minimum = Höchste Leistung auf der Geraden" & vbCrLf
            Form4.Label3.Text = Form4.Label3.Text & "Normal = Normale Wheely Control" & vbCrLf
            Form4.Label3.Text = Form4.Label3.Text & "Maximum = Starke Leistungsrücknahme auf der Geraden" & vbCrLf
            Form2.Button18.Text = "Wizard zur Einstellung der Schaltunterbrechung"
            Form2.Button17.Text = "Map holen"
            Form2.Button10.Text = "Map senden"
            Form2.Label7.Text = "Geschwindigkeitsabhängigkeit"
            Form2.RadioButton1.Text = "Normale Fernbedienung"
            Form2.RadioButton2.Text = "Analoge Fernbedienung"
            Form2.RadioButton4.Text = "Druck"
            Form2.RadioButton3.Text = "Zug"
            Form6.Label1.Text = "Das Dallero Steuergerät einschalten und das USB-Kabel einstecken. Den Schalter unten drücken um die zur korrekten Einstellung des Quickshifters notwendigen Daten vom Dallero Steuergerät zu holen"
            Form6.Label2.Text = "Den Schalthebel so weit betätigen, dass der nächst höhere Gang beinahe einrastet. Den Schalthebel in dieser Position halten und den Schalter unten drücken"
            Form6.Label3.Text = "Nun hat das Programm alle nötigen Datem um den Quickshifter korrekt einzustellen. Den Schalter unten drücken um diese Parameter zu speichern."
            Form6.Button3.Text = "Info vom Steuergerät holen"
            Form6.Button4.Text = "Sensorspannung vom Steuergerät abfragen"
            Form6.Button5.Text = "Quickshiftereinstellung speichern"
            messaggio_completamento_wizard_gear_shift = "Wizard procedure completed sucesfully" & vbCrLf
            ' Traced for DE, the English sentence ends with: press the button ''Map senden'' in
            ' the main screen.
            messaggio_completamento_wizard_gear_shift = messaggio_completamento_wizard_gear_shift + "To activate this configuration please press the button ''" + Button36.Text + "'' in the main screen"
            ' Banking override for German, applied last as in the other blocks so it replaces the
            ' throttle captions set above.
            If CheckBox2.Checked = True Then
                Button33.Text = "Initialisieren Null-Banking"
                Button34.Text = "Initialisieren maximale Banking"
                Label17.Text = "Neigungswinkel von 0% bis"
                Label21.Text = "Neigungswinkel von 100% bis"
                Label23.Text = "ZERO-Banking-Bereich"
                Label24.Text = "FULL-Banking-Bereich"
            End If

        End If

    End Sub

End Class
