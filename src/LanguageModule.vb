Option Compare Text

''' <summary>
''' Keeps one shared table of captions for the main window and the advanced options window, filled
''' per language and then copied onto the controls.
''' </summary>
Module LanguageModule

    ''' <summary>
    ''' Holds 45 slots (0 to 44); slots 0, 5 and 17 are never assigned by any language. Every other
    ''' index is bound to one control caption in LanguageApply, so renumbering an entry means
    ''' changing both places.
    ''' </summary>
    Public LanguageText(44) As String


    ' ## Select/Prepare a Language ##
    Public Sub LanguageSelect(UseLanguage As String)

        ' Re-set and Add Language Names to Language List
        With frmSSD.CboLanguage.Items
            ' Clearing first lets LanguageSelect run again, for example on a language change,
            ' without adding the five names a second time.
            .Clear()
            ' These item strings must match the Case labels in LanguageLoad exactly (apart from
            ' letter case), or picking an item loads nothing.
            .Add("English")
            ' Items are indexed in the order they are added, so English is item 0, German item 1
            ' and Spanish item 4.
            .Add("German")
            .Add("Italian")
            .Add("French")
            ' A call such as LanguageSelect("German") adds these five names and runs
            ' LanguageLoad("German") to fill slots 1 to 44 apart from 0, 5 and 17. It then sets
            ' the combo text to "German", but the controls keep their old captions until
            ' LanguageApply runs.
            .Add("Spanish")

        End With

        ' Load Selected Language
        Call LanguageLoad(UseLanguage)
        ' Set Combo Text to Language Selected
        frmSSD.CboLanguage.Text = UseLanguage

    End Sub

    ''' <summary>
    ''' Only assigns entries of LanguageText and touches no control. Slots a language leaves out are
    ''' not cleared.
    ''' </summary>
    Public Sub LanguageLoad(UseLanguage As String)
        ' Language List
        Select Case UseLanguage
            ' Under Option Compare Text this label also matches "english" or "ENGLISH". A name
            ' that matches no Case, such as an empty string, falls through because there is no
            ' Case Else, and leaves the whole table as it was. LanguageSelect still writes that
            ' name into the combo box text.
            Case "English"

                ' Slot 1 becomes the caption of FrameTop on the main window.
                LanguageText(1) = "SSD Drive Tweaker"
                ' Doubled quotes put literal quote marks around Auto Tweak in the displayed text.
                LanguageText(2) = "Disable all of the Options Below to optimise your system for Solid State Drives or Just Press ""Auto Tweak"" to Automatically tweak windows for you."
                ' Slot 3 titles FrameXPVista, and slot 4 below becomes the text of lblPrefetcher.
                LanguageText(3) = "Windows XP/Vista/7 Tweaks"
                LanguageText(4) = "Windows Prefetcher"
                ' Slot 6 goes to chkXPIndexService, while the Vista indexing caption is a separate
                ' slot, 18, bound to chkIndexService, so the two check boxes can be worded
                ' differently.
                LanguageText(6) = "Windows Indexing Service"
                LanguageText(7) = "Windows XP System Restore Service"
                LanguageText(8) = "Clear Pagefile at Shutdown"
                LanguageText(9) = "Disable Large System Cache"
                ' Slots 10 to 12 label the three NTFS check boxes chkNtfsMemoryUsage,
                ' chkNtfsDisable8dot3NameCreation and chkNtfsDisableLastAccessUpdate, in that
                ' order.
                LanguageText(10) = "Limit NTFS Memory Usage"
                LanguageText(11) = "NTFS 8.3 Name Creation (16Bit)"
                LanguageText(12) = "Enable File Date Stamping"
                LanguageText(13) = "Enable Boot Tracing"
                ' Slot 14 is the caption of the cmdAutoTweak button, and slot 15 is the text of
                ' lblReboot.
                LanguageText(14) = "Auto Tweak Settings"
                LanguageText(15) = "Please Reboot the Computer for the settings to take effect."
                ' Slot 16 titles FrameVista7, and slot 17 is skipped, so the next entry is 18.
                LanguageText(16) = "Vista/7 Tweaks"
                LanguageText(18) = "Windows Vista Indexing Service"
                ' Slots 19 to 21 are captions of three buttons, cmdWindowsVistaDefrag,
                ' cmdVistaSystemRestore and cmdRAMDisk, not of check boxes.
                LanguageText(19) = "Windows Defrag"
                LanguageText(20) = "System Restore"
                LanguageText(21) = "RAMDISK Info"
                ' Slot 22 is the text of lblDonate, and slot 23 titles frameMoreInfo.
                LanguageText(22) = "Comments/Thanks ?"
                LanguageText(23) = "More Info:"
                ' Slots 24 to 27 caption the four main-window buttons cmdAdvancedShow, cmdDefault,
                ' cmdExit and cmdUpdate, in that order.
                LanguageText(24) = "Show Advanced Settings"
                LanguageText(25) = "Restore Defaults"
                LanguageText(26) = "Save and Exit"
                LanguageText(27) = "Download Update"
                ' From here to slot 36 the captions belong to frmAdvancedOption: 28 titles
                ' FrameServices, and 29 to 33 label its five service check boxes.
                LanguageText(28) = "Windows Services"
                LanguageText(29) = "Application Experience"
                LanguageText(30) = "Desktop Window Manager"
                LanguageText(31) = "Tablet PC Input Service"
                ' The two spaces inside this caption stay as written, since the string is assigned
                ' to chkServicesThemes unchanged.
                LanguageText(32) = "Aero Transparency  Theme Service"
                LanguageText(33) = "WebClient Service"
                ' Slots 34 to 36 caption FrameAdvanced, lblMoreToCome and cmdClose on the advanced
                ' options window.
                LanguageText(34) = "Advanced Settings"
                LanguageText(35) = "More to come soon...."
                LanguageText(36) = "Close"
                ' Slot 37 goes back to the main window as the caption of lblSuperfetch, even
                ' though it follows the advanced options entries.
                LanguageText(37) = "Windows Vista Superfetch"
                ' Entries 38 to 44 are long help texts that only English and German supply.
                ' LanguageApply does not place them on any control, so any code reading them must
                ' allow for Nothing or a leftover language.
                LanguageText(38) = "Clear Pagefile at Shutdown: This option if enabled will greatly increase your shutdown times, Untick this option unless otherwise needed."
                LanguageText(39) = "Windows Indexing Service can be disabled completely using this option, else you can deselect just SSD drives from your indexing options."
                ' The parenthesised file names inside this string are only part of the wording;
                ' this module reads no file.
                LanguageText(40) = "Disable 8.3 Filename Creation: this is needed for compatibility of 16bit Applications, it tells windows to generate 8.3 filenames (eg. Windows XP Filename = This is My Doc.doc Windows 98 Filename = Thisis~1.doc) 8Characters.3Extention"
                LanguageText(41) = "File Date Stamping: every time the computer access a file it stamps it with the current date, this causes excess Writes cycles to the SSD Drive."
                LanguageText(42) = "Limit NTFS Momory Usage: When not limited windows allows more RAM for caching of the filesystem structure, Thus exploring Docuemnts does not need repeated Read requests from the Drive."
                LanguageText(43) = "Windows Page File: Disabling the windows pagefile can gain performance on laptops for light use with plenty of RAM, if you plan to run Photoshop or CAD software you will need to leave the Pagefile enabled, If you have another physical Harddrive in your system it is better to set the Pagefile to that drive."
                LanguageText(44) = "Windows XP System Restore Service: this service will make backups of system data, It is good to enable before installing major applications (eg. WIndows XP SP3 Update) and disabling after to make sure your system settings are kept backed up."


        ' German sets exactly the same indices as English, 1 to 44 without 0, 5 and 17. Switching
        ' from English to German therefore replaces every assigned slot, help texts included.
        Case "German"
            LanguageText(1) = "SSD-Festplatten-Optimierer"
            LanguageText(2) = "Deaktiviere alle unten aufgeführten Optionen um das System für den Betrieb mit einer SSD-Festplatte  zu optimieren. Zur automatischen Optimierung drücken Sie die Taste „Automatische Optimierung."
            ' The leading space and the double space are part of the string, so the frame caption
            ' shows them as they are.
            LanguageText(3) = " Optimierungen  für Windows XP/Vista/7"
            LanguageText(4) = "Windows Prefetcher"
            LanguageText(6) = "Windows XP Index-Dienst"
            LanguageText(7) = "Windows XP Systemwiederherstellungs-Dienst"
            LanguageText(8) = "Auslagerungs-Datei beim Herunterfahren löschen"
            LanguageText(9) = "Systemcache deaktivieren"
            LanguageText(10) = "NTFS-Speicherbedarf begrenzen"
            LanguageText(11) = "Unterstützung für 8.3-Dateinamen deaktivieren (16-Bit)"
            LanguageText(12) = "Anpassung der Zeit- und Datums-Angaben  bei Dateiänderungen aktivieren"
            LanguageText(13) = "Boot-Zeit-Messung aktivieren"
            LanguageText(14) = "Automatische Optimierung"
            LanguageText(15) = "Bitte starten Sie den PC neu, damit die Einstellungen aktiviert werden."
            LanguageText(16) = "Optimierungen für Vista"
            LanguageText(18) = "Windows Vista Index-Dienst"
            LanguageText(19) = "Windows Defrag"
            LanguageText(20) = "Systemwiederherstellung"
            LanguageText(21) = "RAM-Disk-Info"
            LanguageText(22) = "Kommentare/ Danksagungen?"
            LanguageText(23) = "Weitere Infos:"
            LanguageText(24) = "Zeige erweiterte Einstellungen"
            LanguageText(25) = "Standardeinstellungen wiederherstellen"
            ' German slot 26 is only "Speichern", while the English slot 26 names both saving and
            ' exiting; cmdExit shows whichever text was loaded last.
            LanguageText(26) = "Speichern"
            LanguageText(27) = "Update herunterladen"
            LanguageText(28) = "Windows-Dienste"
            LanguageText(29) = "Anwendungserfahrung"
            LanguageText(30) = "Desktopfenster-Manager"
            LanguageText(31) = "Tablet-PC-Eingabedienst"
            LanguageText(32) = "Vista Aero Theme"
            LanguageText(33) = "Web-Client"
            LanguageText(34) = "Erweiterte Einstellungen"
            LanguageText(35) = "Weitere Einstellungsmöglichkeiten sind geplant"
            LanguageText(36) = "Schließen"
            LanguageText(37) = "Windows Vista Superfetch"
            LanguageText(38) = "Auslagerungs-Datei beim Herunterfahren löschen: Diese Funktion verzögert das Herunterfahren des PCs deutlich. Deaktivieren Sie diese Option wenn Sie sie nicht benötigen"
            LanguageText(39) = "Windows XP Index-Dienst: Diese Funktion schaltet den Index-Dienst von Windows komplett ab. Alternativ können Sie Ihre SSD auch einzeln von der Indexierung ausnehmen."
            LanguageText(40) = "Unterstützung für 8.3-Dateinamen deaktivieren (16-Bit): Die Funktion deaktiviert die Unterstützung für 8.3-Dateinamen. Aktivieren Sie Unterstützung nur, wenn Sie mit Systemen wie Windows 98 oder DOS auf das Dateisystem zugreifen wollen."
            ' The doubled quote inside the string adds a literal quote mark at the end of the
            ' text.
            LanguageText(41) = "Anpassung der Zeit- und Datums-Angaben  bei Dateiänderungen aktivieren: das Schreiben dieser Informationen verursacht unnötige Schreibzugriffe auf der SSD. Deaktivieren Sie diese Funktion."""
            LanguageText(42) = "NTFS-Speicherbedarf begrenzen: Mit dieser Funktion verbieten Sie Windows mehr Speicher für das Caching des Dateisystems zur Verfügung zu stellen."
            LanguageText(43) = "Windows Auslagerungs-Datei: Die Auslagerungs-Datei zu deaktivieren kann einen Leistungszuwachs bringen, wenn viel Speicher in den PC eingebaut ist. Wollen Sie Photoshop oder eine CAD-Anwendung nutzen, sollten Sie die Auslagerungs-Datei nicht deaktivieren. Verfügt der PC über weitere Festplatten, sollten Sie sie auf die andere Platte legen."
            LanguageText(44) = "Windows XP Systemwiederherstellungs-Dienst: Der Dienst erstellt Backups der System-Dateien. Aktivieren Sie ihn bevor Sie Service-Packs oder Updates installieren. Erstellen Sie anschließend einen Wiederherstellungs-Punkt und schalten Sie den Dienst dann wieder ab."

        ' Only indices up to 37 are set for Italian, French and Spanish. Slots 38 to 44 keep the
        ' texts of the last language loaded before, or stay Nothing if this is the first load.
        Case "Italian"

            ' Italian, French and Spanish each assign the same 35 slots: 1 to 4, 6 to 16 and 18 to
            ' 37.
            LanguageText(1) = "Drive SSD Tweaker"
            LanguageText(2) = "Disattiva tutte le opzioni seguenti per ottimizzare il tuo sistema di Solid State Drives o premete semplicemente ""Auto Tweak"" per ottimizzare automaticamente le finestre per te."
            LanguageText(3) = "Windows XP/Vista/7 Tweaks"
            LanguageText(4) = "Windows Prefetcher"
            LanguageText(6) = "Windows Indexing Service"
            LanguageText(7) = "Ripristino configurazione di sistema di Windows XP Service"
            LanguageText(8) = "Clear paging allo spegnimento"
            LanguageText(9) = "Disattiva Large System Cache"
            LanguageText(10) = "limitare l'uso della memoria NTFS"
            LanguageText(11) = "NTFS 8,3 Creation Nome (16bit)"
            LanguageText(12) = "Attiva Stamping File Date"
            LanguageText(13) = "Enable Boot Tracing"
            LanguageText(14) = "Auto Tweak Impostazioni"
            LanguageText(15) = "Si prega di riavviare il computer perché le impostazioni abbiano effetto."
            LanguageText(16) = "Vista / 7 Tweaks"
            LanguageText(18) = "di indicizzazione di Windows Vista Service"
            LanguageText(19) = "Windows Defrag"
            LanguageText(20) = "Ripristino configurazione di sistema"
            LanguageText(21) = "ramdisk Info"
            LanguageText(22) = "Commenti / Grazie?"
            LanguageText(23) = "Maggiori informazioni:"
            LanguageText(24) = "Mostra impostazioni avanzate"
            LanguageText(25) = "Ripristina"
            ' Slots 26 to 31, 33 and 36 here match the English strings exactly, so those captions
            ' appear in English when Italian is loaded.
            LanguageText(26) = "Save and Exit"
            LanguageText(27) = "Download Update"
            LanguageText(28) = "Windows Services"
            LanguageText(29) = "Application Experience"
            LanguageText(30) = "Desktop Window Manager"
            LanguageText(31) = "Tablet PC Input Service"
            LanguageText(32) = "Aero Trasparenza Theme Service"
            LanguageText(33) = "WebClient Service"
            LanguageText(34) = "Impostazioni avanzate"
            LanguageText(35) = "More to come soon ...."
            LanguageText(36) = "Close"
            LanguageText(37) = "Windows Vista Superfetch"


        ' Like Italian, French leaves slots 38 to 44 unset. Loading English, then Italian, then
        ' French therefore still leaves the English help texts in those slots.
        Case "French"

            LanguageText(1) = "SSD Drive Tweaker"
            LanguageText(2) = "Désactiver toutes les options ci-dessous pour optimiser votre système pour Solid State Drive ou appuyez simplement sur ""Auto Tweak"" pour ajuster automatiquement les fenêtres pour vous."
            LanguageText(3) = "Windows XP/Vista/7 Tweaks"
            LanguageText(4) = "Windows Prefetcher"
            LanguageText(6) = "Windows Indexing Service"
            LanguageText(7) = "Windows XP Service de restauration système"
            LanguageText(8) = "Vider le Fichier d'échange lors de l'arrêt"
            LanguageText(9) = "Désactiver le système de Grande Cache"
            LanguageText(10) = "Limite NTFS utilisation de la mémoire"
            LanguageText(11) = "NTFS 8.3 Création Nom (16Bit)"
            LanguageText(12) = "Activer le fichier Stamping Date"
            LanguageText(13) = "Activer Boot traçage"
            LanguageText(14) = "Auto Tweak Settings"
            LanguageText(15) = "S'il vous plaît redémarrer l'ordinateur pour que ces réglages prennent effet."
            LanguageText(16) = "Vista / 7 Tweaks"
            LanguageText(18) = "Windows Vista Service d'indexation"
            LanguageText(19) = "Windows Defrag"
            LanguageText(20) = "Restauration du système"
            LanguageText(21) = "RAMDISK Info"
            LanguageText(22) = "Commentaires / Merci? "
            LanguageText(23) = "Plus d'info:"
            LanguageText(24) = "Afficher les paramètres avancés"
            LanguageText(25) = "Paramètres par défaut"
            ' Slots 26 and 27 keep the English wording here, while slot 36 is translated.
            LanguageText(26) = "Save and Exit"
            LanguageText(27) = "Download Update"
            LanguageText(28) = "Windows Services"
            LanguageText(29) = "Application Experience"
            LanguageText(30) = "Desktop Window Manager"
            LanguageText(31) = "Tablet PC Input Service"
            LanguageText(32) = "Aero Transparence Theme Service"
            LanguageText(33) = "WebClient Service"
            LanguageText(34) = "Paramètres avancés"
            LanguageText(35) = "More to come soon ...."
            LanguageText(36) = "Fermer"
            LanguageText(37) = "Windows Vista Superfetch"

        ' Spanish translates slots 26 and 27 but keeps the English text in 28, 30, 31 and 33, and
        ' its slot 35 starts with a lowercase letter, shown as written.
        Case "Spanish"
            LanguageText(1) = "duro SSD Tweaker"
            LanguageText(2) = "Deshabilitar todos los de las siguientes opciones para optimizar su sistema de unidades de estado sólido o simplemente pulse ""Auto Tweak"" para ajustar automáticamente las ventanas para usted."
            LanguageText(3) = "Windows XP/Vista/7 Ajustes"
            LanguageText(4) = "Windows captura previa"
            LanguageText(6) = "Servicio de Index Server de Windows"
            LanguageText(7) = "Restaurar sistema de Windows XP Service"
            LanguageText(8) = "Borrar archivo de paginación en la parada"
            LanguageText(9) = "Deshabilitar Grandes Sistemas Cache"
            LanguageText(10) = "Limitar el uso de memoria NTFS"
            LanguageText(11) = "NTFS 8,3 creación de nombre (16Bit)"
            LanguageText(12) = "Habilitar Stamping Fecha del Archivo"
            LanguageText(13) = "Habilitar el seguimiento"
            LanguageText(14) = "Auto realiza ajustes de configuración"
            LanguageText(15) = "Por favor, reinicie el equipo para la configuración surta efecto."
            LanguageText(16) = "Vista/7 Ajustes"
            LanguageText(18) = "Index Server de Windows Vista Service"
            LanguageText(19) = "Windows Defrag"
            LanguageText(20) = "Restaurar sistema"
            LanguageText(21) = "ramdisk Información"
            LanguageText(22) = "Comentarios / gracias?"
            LanguageText(23) = "Más Información"
            LanguageText(24) = "Mostrar Configuración avanzada"
            LanguageText(25) = "Restaurar valores predeterminados"
            LanguageText(26) = "Guardar y Salir"
            LanguageText(27) = "Descargar actualizaciones"
            LanguageText(28) = "Windows Services"
            LanguageText(29) = "experiencia de aplicación"
            LanguageText(30) = "Desktop Window Manager"
            LanguageText(31) = "Tablet PC Input Service"
            LanguageText(32) = "Aero Transparencia Tema servicio"
            LanguageText(33) = "WebClient Service"
            LanguageText(34) = "Configuración avanzada"
            LanguageText(35) = "more to come soon ...."
            LanguageText(36) = "Cerrar"
            ' Slots 19 and 37 read the same in all five languages.
            LanguageText(37) = "Windows Vista Superfetch"
        End Select
    End Sub

    ''' <summary>
    ''' Only copies the strings already in LanguageText onto the controls. LanguageLoad or
    ''' LanguageSelect has to run first, or every caption is set from Nothing.
    ''' </summary>
    Public Sub LanguageApply()
        ' Set all Text
        With frmSSD
            ' LanguageSelect never calls this method, so a newly loaded language reaches the
            ' captions only when LanguageApply runs again afterwards.
            .FrameTop.Text = LanguageText(1)
            .txtAbout.Text = LanguageText(2)
            .FrameXPVista.Text = LanguageText(3)
            .lblPrefetcher.Text = LanguageText(4)
            .chkXPIndexService.Text = LanguageText(6)
            .chkXPSystemRestore.Text = LanguageText(7)
            .chkclearPageFilesAtShutdown.Text = LanguageText(8)
            .chkLargeSystemCache.Text = LanguageText(9)
            .chkNtfsMemoryUsage.Text = LanguageText(10)
            .chkNtfsDisable8dot3NameCreation.Text = LanguageText(11)
            .chkNtfsDisableLastAccessUpdate.Text = LanguageText(12)
            .chkBootTracing.Text = LanguageText(13)
            .cmdAutoTweak.Text = LanguageText(14)
            .lblReboot.Text = LanguageText(15)
            .FrameVista7.Text = LanguageText(16)
            ' Slot 17 is skipped here just as in every language, so the FrameVista7 caption from
            ' slot 16 is followed directly by the Vista indexing check box.
            .chkIndexService.Text = LanguageText(18)
            .cmdWindowsVistaDefrag.Text = LanguageText(19)
            .cmdVistaSystemRestore.Text = LanguageText(20)
            .cmdRAMDisk.Text = LanguageText(21)
            .lblDonate.Text = LanguageText(22)
            .frameMoreInfo.Text = LanguageText(23)
            .cmdAdvancedShow.Text = LanguageText(24)
            .cmdDefault.Text = LanguageText(25)
            .cmdExit.Text = LanguageText(26)
            ' After this line, slots 28 to 36 still have to reach frmAdvancedOption, and the next
            ' With block sets them.
            .cmdUpdate.Text = LanguageText(27)
            ' Index 37 is handled here, after the Vista/7 captions, although its text sits after
            ' the advanced options entries in the table; indices 28 to 36 belong to
            ' frmAdvancedOption.
            .lblSuperfetch.Text = LanguageText(37)
        End With

        'Set Advanced Options TextSet
        With frmAdvancedOption
            ' Going through the default instance of frmAdvancedOption creates that form if it was
            ' not created yet, so its captions are ready before it is first shown.
            .FrameServices.Text = LanguageText(28)
            ' Each check box takes the slot named in its brackets, so reordering these lines
            ' changes nothing. Only changing an index moves a text to another box.
            .chkServiceApplicationExperience.Text = LanguageText(29)
            .chkServiceUxSms.Text = LanguageText(30)
            .chkServiceTabletPC.Text = LanguageText(31)
            .chkServicesThemes.Text = LanguageText(32)
            .chkServiceWebClient.Text = LanguageText(33)

            ' Slots 34 to 36 finish the advanced window; nothing in this method reads slots beyond
            ' 37.
            .FrameAdvanced.Text = LanguageText(34)
            .lblMoreToCome.Text = LanguageText(35)
            ' Each of the five languages in LanguageLoad sets every slot up to 37 that this method
            ' reads, so each caption here changes on every load of a listed language.
            .cmdClose.Text = LanguageText(36)
        End With
    End Sub
End Module
