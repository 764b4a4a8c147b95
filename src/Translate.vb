''' <summary>
''' Dialog offering five interface languages. Each button writes a two-letter code to language.txt,
''' relabels the application's forms in place and then closes this dialog. None of the subs below
''' change this form's own title or labels.
''' </summary>
Public Class Translate

#Region "English Translation-Subs"

    ''' <summary>
    ''' Sets the English text on every relabelled control. It has no access modifier, so it is
    ''' Public and other forms can call it without opening this dialog. All five translate subs
    ''' assign the same list of controls. A control left out of one sub keeps whatever text the
    ''' previously chosen language gave it, so a new control has to be added to all five.
    ''' </summary>
    Sub translate_To_English()
        ' PodRip, QuickReference and the dialogs are reached through their Visual Basic default
        ' instances. Using one that has not been shown yet creates it, so the text is already in
        ' place when that same default instance is opened later. A copy of the form created with
        ' New keeps its designer text instead.
        PodRip.FileToolStripMenuItem1.Text = "File"
        ' Only the caption changes here. The item's click handler and Checked state are not
        ' touched, so the command it runs is the same in every language, whatever the caption
        ' says.
        PodRip.TransferAllNewSongsToolStripMenuItem.Text = "Check All New Tracks"
        PodRip.ExitToolStripMenuItem1.Text = "Exit"
        PodRip.EditToolStripMenuItem.Text = "Edit"
        PodRip.SelectAllToolStripMenuItem.Text = "Check All Shown"
        PodRip.UncheckAllShownToolStripMenuItem.Text = "Uncheck All Shown"
        PodRip.OptionsToolStripMenuItem.Text = "Options"
        PodRip.HelpToolStripMenuItem1.Text = "Help"
        PodRip.QuickReferenceToolStripMenuItem.Text = "Quick Reference"
        PodRip.SupportToolStripMenuItem.Text = "Support Website"
        PodRip.AboutToolStripMenuItem1.Text = "About"

        ' A TabPage's Text is the caption on its tab header. When the TabControl's SizeMode is
        ' Normal, the header width follows the text, so a longer translation such as the Spanish
        ' caption for tab_Songs makes that tab wider.
        PodRip.tab_Summary.Text = "Summary"
        PodRip.tab_Songs.Text = "Music & Video Track Transfer"
        PodRip.tab_VideoPreview.Text = "Video Preview"

        ' Only the Text of these caption labels is written. This sub writes no other controls, so
        ' any values shown next to these captions are left as they are.
        PodRip.lbl_Name.Text = "iPod Name:"
        PodRip.lbl_Capacity.Text = "Capacity:"
        PodRip.lbl_TrackCount.Text = "Total # of Tracks:"
        PodRip.lbl_Playlists.Text = "Total # of Playlists:"

        ' These two captions name the same two groups that QuickReference.TextBox1 describes:
        ' tracks only on the iPod, and tracks already in iTunes. When changing either text, keep
        ' the two wordings consistent.
        PodRip.lbl_iPod_Only.Text = "Not in iTunes"
        PodRip.lbl_iPodAndiTunes.Text = "Already in iTunes"

        PodRip.lbl_Music.Text = "Music Files:"
        PodRip.lbl_VideoFiles.Text = "Video Files:"

        ' Choosing any language puts this label back to the hint text, replacing whatever it
        ' showed before the choice.
        PodRip.lbl_CurrentArtist.Text = "(double-click a track to preview)"

        ' PodRip.Label3 is the heading for the filter check boxes that follow. It is a different
        ' control from QuickReference.Label3 further down, because a shared name means nothing
        ' across forms.
        PodRip.Label3.Text = "Show:"
        ' Setting a CheckBox's Text leaves its Checked value alone and does not raise
        ' CheckedChanged. A language switch therefore keeps the current filter selection and does
        ' not re-run any filtering tied to that event.
        PodRip.checkBox_Music.Text = "Music"
        PodRip.checkBox_Video.Text = "Videos"
        PodRip.checkBox_Unprotected.Text = "Unprotected"
        PodRip.checkBox_Protected.Text = "Protected"
        PodRip.checkBox_inItunes.Text = "Tracks in iTunes"
        PodRip.checkBox_Transfered.Text = "Transferred"
        ' This caption and the button named in quotes in NoTracksChecked.TextBox1 refer to the
        ' same control for the user. Change the two texts together so the error message still
        ' matches what is on screen.
        PodRip.checkBox_checkAll.Text = "Check All Tracks Currently Shown"

        PodRip.lbl_availableVideos.Text = "Available Video Previews (protected videos cannot be shown as preview):"
        PodRip.lbl_search.Text = "Search"

        ' The label numbers do not match the text boxes they head, so pair them by content. Label2
        ' goes with TextBox2 (playlist file), Label1 with TextBox1 (blue check and yellow star),
        ' and Label4 with TextBox3 (automatic transfer).
        QuickReference.Label2.Text = "Playlist Copy Tool"
        QuickReference.Label1.Text = "iTunes Track Detection"
        QuickReference.Label4.Text = "Automatic Transfer"
        ' This is QuickReference's own Label3, holding the contact line. Every language sub
        ' replaces the whole string, so the contact details must be kept correct in all five.
        QuickReference.Label3.Text = "Visit us at www.music-transfer.example or e-mail support@music-transfer.example"
        ' Setting Text on the form itself changes its title bar, not any control on it.
        QuickReference.Text = "Quick Reference Guide - Pod to PC"
        ' A multiline TextBox only breaks the line on vbCrLf. A lone line feed is not shown as a
        ' new line.
        QuickReference.TextBox2.Text = "When you copy your music to your computer Pod to PC generates a playlist file which you need to import into iTunes.  This file is saved to the desktop by default.  After transferring your music, open iTunes and import the playlist by giong to:" & vbCrLf & "'File' --> 'Library' --> 'Import Playlist'."
        ' This text has no vbCrLf, so it is one paragraph. Where it breaks on screen depends only
        ' on the TextBox's width and wrapping.
        QuickReference.TextBox1.Text = "Did you know that Pod to PC indicates if a track on your iPod is already in iTunes by assigning it a blue check?  Tracks which are only on your iPod (and not in iTunes) are assigned a yellow star.  Don't worry though!!  If you try to transfer a track with a blue check, Pod to PC will quickly skip it and move on to the next one so your Music Library will stay duplicate free!"
        QuickReference.TextBox3.Text = "If you want to transfer all of your music from your iPod, just press the Automatic Transfer Button.  This button will start the transfer of all of the music on your iPod back into iTunes.  The only tracks that won't get copied are the ones which are already in iTunes!"
        ' This body text, the button caption and the title on the next two lines are all on
        ' DLG_iTunesIsRunning, which shows them whenever that default instance is opened.
        DLG_iTunesIsRunning.TextBox1.Text = "Pod to PC has detected that iTunes currently open and may not transfer correctly until it has been closed.  It is recommended that you close iTunes before transferring."
        ' Only the button's caption changes. Any DialogResult the button returns is a separate
        ' property and stays as it was, whatever the caption says.
        DLG_iTunesIsRunning.OK_Button.Text = "Continue"
        DLG_iTunesIsRunning.Text = "Please Close iTunes"
        ' Each form whose title is set here gets the product name appended after the dash. The
        ' form titles are included in the list of controls that all five subs must assign.
        DLG_Prefs.Text = "Preferences - Pod to PC"
        ' Despite the control's name, the text set here is the caption for the playlist import
        ' file folder. Match controls to fields by this text, not by the name.
        DLG_Prefs.lbl_restoreDefault.Text = "Save directory for iTunes Playlist Import Files:"
        DLG_Prefs.Label2.Text = "Destination folder for transferred tracks:"
        DLG_Prefs.Label1.Text = "Your iTunes Music Library Database File location:"
        ' The label only states this. Nothing in this class resets any preference values.
        DLG_Prefs.Label4.Text = "Values are reset to default when Pod to PC is closed."
        ' A GroupBox's Text is the caption drawn in its border. The controls inside the group are
        ' not touched by this line.
        DLG_Prefs.GroupBox1.Text = "Destination sub-folder for transfers:"
        DLG_Prefs.GroupBox2.Text = "File name for transferred tracks:"
        ' This sets NoTracksChecked's title bar. The text box on the next lines holds the message
        ' body.
        NoTracksChecked.Text = "Error: No Tracks Selected"
        ' Two vbCrLf in a row leave one blank line between the two paragraphs.
        NoTracksChecked.TextBox1.Text = "Pod to PC could not find any checked tracks." & vbCrLf & vbCrLf & "Please indicate at least one track to transfer by checking the box on the left side of the track title, or by pressing the 'Check All Tracks Button,' then press the Initiate Transfer button again."
    End Sub
    ''' <summary>
    ''' The file is written before any label changes. If the file cannot be created, the exception
    ''' leaves every label as it was and this dialog stays open.
    ''' </summary>
    Private Sub btn_English_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_English.Click
        ' The path is built by plain concatenation, so appDirectory must end in a path separator.
        ' For example, "C:\Tools\" gives "C:\Tools\language.txt", while "C:\Tools" would give
        ' "C:\Toolslanguage.txt". False means overwrite rather than append, so the file holds only
        ' the latest choice.
        Dim languageFile As New System.IO.StreamWriter(GlobalVars.appDirectory + "language.txt", False)
        ' WriteLine stores the code followed by CR LF, so "en" becomes four characters in a UTF-8
        ' file without a byte order mark. Whatever reads it has to allow for the line ending
        ' before comparing codes.
        languageFile.WriteLine("en")
        ' Close flushes the buffered text. Until then the code may not have reached the disk.
        languageFile.Close()

        ' Relabelling runs only after the file is closed, so the saved choice and the shown labels
        ' agree once this handler returns.
        translate_To_English()

        ' Closes only this dialog. The forms relabelled above stay as they are, with their new
        ' texts.
        Close()
    End Sub

#End Region

#Region "Spanish Translation-Subs"

    ''' <summary>
    ''' Spanish counterpart of translate_To_English, assigning the same list of controls.
    ''' </summary>
    Sub translate_to_Spanish()
        ' The assignments run in the same order as in translate_To_English. That lets the five
        ' subs be compared line by line when a control is added, renamed or removed.
        PodRip.FileToolStripMenuItem1.Text = "Archivo"
        PodRip.TransferAllNewSongsToolStripMenuItem.Text = "Marcar Todas Las Pistas Nuevas"
        PodRip.ExitToolStripMenuItem1.Text = "Salir"
        PodRip.EditToolStripMenuItem.Text = "Editar"
        PodRip.SelectAllToolStripMenuItem.Text = "Marcar Todos"
        PodRip.UncheckAllShownToolStripMenuItem.Text = "Desmarcar Todos"
        PodRip.OptionsToolStripMenuItem.Text = "Opciones"
        PodRip.HelpToolStripMenuItem1.Text = "Ayuda"
        PodRip.QuickReferenceToolStripMenuItem.Text = "Referencia Rápida"
        PodRip.SupportToolStripMenuItem.Text = "Sitio Web de Soporte"
        PodRip.AboutToolStripMenuItem1.Text = "Acerca de"

        PodRip.tab_Summary.Text = "Resumen"
        PodRip.tab_Songs.Text = "Transferencia de pistas de Música y Vídeo"
        PodRip.tab_VideoPreview.Text = "Vista previa de vídeo"

        PodRip.lbl_Name.Text = "Nombre del iPod:"
        PodRip.lbl_Capacity.Text = "Capacidad:"
        ' Accented and special characters such as "Nº", "á" and "í" are stored in the string
        ' literals themselves. They display correctly only while the source file keeps an encoding
        ' that the compiler reads as intended.
        PodRip.lbl_TrackCount.Text = "Nº total de pistas:"
        PodRip.lbl_Playlists.Text = "Nº total de listas:"

        PodRip.lbl_iPod_Only.Text = "No en iTunes"
        PodRip.lbl_iPodAndiTunes.Text = "Ya en iTunes"

        PodRip.lbl_Music.Text = "Música:"
        PodRip.lbl_VideoFiles.Text = "Vídeo:"

        ' As in every language, this overwrites whatever the label showed with the hint text.
        PodRip.lbl_CurrentArtist.Text = "(haz doble clic en una pista para obtener una vista previa)"

        PodRip.Label3.Text = "Ver:"
        PodRip.checkBox_Music.Text = "Música"
        PodRip.checkBox_Video.Text = "Vídeos"
        PodRip.checkBox_Unprotected.Text = "Sin proteger"
        PodRip.checkBox_Protected.Text = "Protegido"
        PodRip.checkBox_inItunes.Text = "Pistas en iTunes"
        PodRip.checkBox_Transfered.Text = "Transferido"
        PodRip.checkBox_checkAll.Text = "Marcar Todas las Pistas Actualmente Mostradas"

        PodRip.lbl_availableVideos.Text = "Vistas Previas de vídeos disponibles (los vídeos protegidos no se pueden previsualizar):"
        PodRip.lbl_search.Text = "Buscar"

        ' These QuickReference headings pair with the text boxes in the same way as in
        ' translate_To_English: Label2 with TextBox2, Label1 with TextBox1, and Label4 with
        ' TextBox3.
        QuickReference.Label2.Text = "Herr. de copia de Playlists"
        QuickReference.Label1.Text = "Detección de pistas de iTunes"
        QuickReference.Label4.Text = "Transf. Automát."
        QuickReference.Label3.Text = "Visítenos en www.music-transfer.example o mándenos un e-mail a support@music-transfer.example"
        QuickReference.Text = "Guía de Referencia Rápida - Pod to PC"
        ' The string after vbCrLf starts with a space, so the menu path here is indented by one
        ' character. In the English text it starts at the left edge.
        QuickReference.TextBox2.Text = "Cuando copias música a tu equipo, Pod to PC genera una lista de reproducción que luego debes importar a iTunes. Este archivo se guarda por defecto en el Escritorio. Después de transferir tu música, abre iTunes e importa esta lista de reproducción desde:" & vbCrLf & " 'Archivo' -> 'Biblioteca' -> 'Importar lista de reproducción'"
        QuickReference.TextBox1.Text = "¿Sabías que PC to Pod indica si una pista del iPod ya está en iTunes asignándole una marca azul? A las pistas que sólo estén en el iPod (y no en iTunes) se les asignará una estrella amarilla. ¡Pero no te preocupes! Si intentas transferir una pista azul, PC to Pod la saltará y pasará a la siguiente para que tu biblioteca de música quede libre de elementos duplicados!"
        QuickReference.TextBox3.Text = "Si deseas transferir toda la música de tu iPod, simplemente pulsa en el botón de Transferencia Automática. Este botón iniciará la transferencia de la totalidad de la música que haya en tu iPod a iTunes. ¡Las únicas pistas que no se copiarán serán las que ya están en iTunes!"
        DLG_iTunesIsRunning.TextBox1.Text = "Pod to PC ha detectado que actualmente iTunes está abierto y puede no transferir correctamente hasta que no se haya cerrado. Se recomienda por ello cerrar iTunes antes de iniciar la transferencia."
        DLG_iTunesIsRunning.OK_Button.Text = "Continuar"
        DLG_iTunesIsRunning.Text = "Por favor, Cierre iTunes"
        DLG_Prefs.Text = "Preferencias - Pod to PC"
        DLG_Prefs.lbl_restoreDefault.Text = "Guardar directorio para los ficheros importados de listas de reproducción de iTunes"
        DLG_Prefs.Label2.Text = "Carpeta destino de las pistas transferidas:"
        DLG_Prefs.Label1.Text = "Base de datos de la librería musica de iTunes:"
        DLG_Prefs.Label4.Text = "Los valores vuelven a su estado original cuando se cierra Pod to PC."
        DLG_Prefs.GroupBox1.Text = "Sub-carpeta de destino:"
        DLG_Prefs.GroupBox2.Text = "Nombre de archivo para las pistas transferidas:"
        NoTracksChecked.Text = "Error: No hay pistas seleccionadas"
        ' As in English, two vbCrLf in a row separate the two paragraphs with one blank line.
        NoTracksChecked.TextBox1.Text = "Pod to PC no ha podido encontrar ninguna pista marcada." & vbCrLf & vbCrLf & "Por favor, indica al menos una pista para transferir marcando la opción a la izquierda del título de la pista, o bien pulsando el botón 'Marcar todas las pistas' y luego pulsa de nuevo en 'Iniciar Transferencia'."
    End Sub
    ''' <summary>
    ''' Same save, relabel and close sequence as btn_English_Click, storing "es".
    ''' </summary>
    Private Sub btn_Spanish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Spanish.Click
        ' As in btn_English_Click, the file is overwritten. After switching from English to
        ' Spanish, language.txt holds only "es" and its line ending, not both choices.
        Dim languageFile As New System.IO.StreamWriter(GlobalVars.appDirectory + "language.txt", False)
        ' This class only ever writes five codes: en, es, fr, de and it. Each goes through
        ' WriteLine, so each is followed by a line ending.
        languageFile.WriteLine("es")
        languageFile.Close()

        ' The file is already closed before relabelling starts, so the saved code and the shown
        ' texts agree once this handler returns.
        translate_to_Spanish()

        ' Close affects only this dialog. The Spanish texts set above stay on the other forms.
        Close()
    End Sub
#End Region

#Region "French Translation-Subs"

    ''' <summary>
    ''' Counterpart of translate_To_English for the choice saved as "fr", assigning the same list of
    ''' controls.
    ''' </summary>
    Sub translate_to_French()
        ' Some assignments in this sub, such as those for Exit and Edit, use the same text as
        ' translate_To_English. They must stay: without them, a switch from Spanish to French
        ' would leave "Salir" and "Editar" on the menu.
        PodRip.FileToolStripMenuItem1.Text = "Fichier"
        PodRip.TransferAllNewSongsToolStripMenuItem.Text = "Select All New Tracks"
        PodRip.ExitToolStripMenuItem1.Text = "Exit"
        PodRip.EditToolStripMenuItem.Text = "Edit"
        PodRip.SelectAllToolStripMenuItem.Text = "Check All Shown"
        PodRip.UncheckAllShownToolStripMenuItem.Text = "Uncheck All Shown"
        PodRip.OptionsToolStripMenuItem.Text = "Options"
        PodRip.HelpToolStripMenuItem1.Text = "Aide"
        PodRip.QuickReferenceToolStripMenuItem.Text = "Quick Reference"
        PodRip.SupportToolStripMenuItem.Text = "Support Website"
        PodRip.AboutToolStripMenuItem1.Text = "A propos"

        ' Accented captions such as "Résumé" depend on the source file's encoding in the same way
        ' as the Spanish strings.
        PodRip.tab_Summary.Text = "Résumé"
        PodRip.tab_Songs.Text = "Music & Video Track Transfer"
        PodRip.tab_VideoPreview.Text = "Video Preview"

        PodRip.lbl_Name.Text = "iPod Nom:"
        PodRip.lbl_Capacity.Text = "Capacité:"
        PodRip.lbl_TrackCount.Text = "# total de pistes:"
        PodRip.lbl_Playlists.Text = "# total de Playlists:"

        PodRip.lbl_iPod_Only.Text = "Pas dans iTunes"
        PodRip.lbl_iPodAndiTunes.Text = "Déjà dans iTunes"

        PodRip.lbl_Music.Text = "Fichiers Musique:"
        PodRip.lbl_VideoFiles.Text = "Fichiers vidéo:"

        PodRip.lbl_CurrentArtist.Text = "(double-cliquez sur une piste pour preview)"

        PodRip.Label3.Text = "Afficher:"
        PodRip.checkBox_Music.Text = "Musique"
        PodRip.checkBox_Video.Text = "Vidéos"
        PodRip.checkBox_Unprotected.Text = "Non protégé"
        PodRip.checkBox_Protected.Text = "Protégé"
        PodRip.checkBox_inItunes.Text = "Tracks dans iTunes"
        PodRip.checkBox_Transfered.Text = "Transférés"
        ' Even when a caption is the same English wording as another sub, it is assigned here.
        ' This replaces any text left by an earlier choice.
        PodRip.checkBox_checkAll.Text = "Check All Tracks Currently Shown"

        PodRip.lbl_availableVideos.Text = "Available vidéo Previews (vidéos protégées ne peuvent pas être présentés comme avant-première):"
        PodRip.lbl_search.Text = "Recherche"

        QuickReference.Label2.Text = "Playlist de copie Tool"
        QuickReference.Label1.Text = "iTunes Track Detection"
        QuickReference.Label4.Text = "Automatic Transfer"
        QuickReference.Label3.Text = "Rendez-nous visite à www.music-transfer.example ou par e-mail support@music-transfer.example"
        QuickReference.Text = "Guide de référence rapide - Pod vers le PC"
        ' The menu path after vbCrLf is a separate line in the text box. It sits at the left edge
        ' because this string has no leading space after the line break.
        QuickReference.TextBox2.Text = "Lorsque vous copiez la musique de votre iPod à votre ordinateur PC génère une liste de lecture de fichiers dont vous avez besoin d'importer dans iTunes. Ce fichier est enregistré sur le bureau par défaut. Après le transfert de votre musique, ouvrez iTunes et d'importer la liste de lecture par Giong à:" & vbCrLf & "'File' --> 'Library' --> 'Import Playlist'."
        QuickReference.TextBox1.Text = "Saviez-vous que Pod vers le PC indique si une piste sur votre iPod dans iTunes est déjà en lui attribuant un bleu vérifier? Pistes qui ne sont que sur votre iPod (et non pas dans iTunes) sont affectées d'une étoile jaune. Ne vous inquiétez pas si ! Si vous essayez de transférer un morceau de bleu vérifier, PC Pod à sauter rapidement et passer à la suivante pour que votre bibliothèque musicale restera sans doublons!"
        QuickReference.TextBox3.Text = "Si vous voulez transférer l'ensemble de votre musique de votre iPod, appuyez simplement sur le bouton de transfert automatique. Ce bouton va commencer le transfert de l'ensemble de la musique sur votre iPod dans iTunes. Les seules pistes qui ne seront pas copiés sont les ceux qui sont déjà dans iTunes!"
        DLG_iTunesIsRunning.TextBox1.Text = "Pod vers le PC a détecté que iTunes actuellement ouverts et mai de ne pas transférer correctement jusqu'à ce qu'il ait été fermé. Il est recommandé de fermer iTunes avant de le transférer."
        DLG_iTunesIsRunning.OK_Button.Text = "Continuer"
        DLG_iTunesIsRunning.Text = "S'il vous plaît Fermer iTunes"
        DLG_Prefs.Text = "Préférences - Pod to PC"
        DLG_Prefs.lbl_restoreDefault.Text = "Enregistrer la liste de lecture iTunes répertoire pour l'importation de fichiers:"
        DLG_Prefs.Label2.Text = "Dossier de destination pour le transfert des pistes:"
        DLG_Prefs.Label1.Text = "Votre bibliothèque iTunes Music Database File location:"
        DLG_Prefs.Label4.Text = "Vales sont remis à zéro par défaut lors de Pod vers le PC est fermé."
        DLG_Prefs.GroupBox1.Text = "Sous-dossier de destination pour les transferts:"
        DLG_Prefs.GroupBox2.Text = "Nom de fichier pour transférer des pistes:"
        ' The title is the same string as in English. It is still assigned so that a switch from
        ' Spanish or Italian replaces their titles on this dialog.
        NoTracksChecked.Text = "Error: No Tracks Selected"
        ' As with the other languages, two vbCrLf in a row leave a blank line between the two
        ' paragraphs.
        NoTracksChecked.TextBox1.Text = "Pod vers le PC ne peut pas trouver tout vérifié les pistes." & vbCrLf & vbCrLf & "S'il vous plaît indiquer au moins une voie de transfert en cochant la case sur le côté gauche du titre de la piste, ou en appuyant sur la touche 'Vérifier toutes les pistes Button', puis appuyez sur le bouton Lancer le transfert de nouveau."
    End Sub
    ''' <summary>
    ''' Same save, relabel and close sequence as btn_English_Click, storing "fr".
    ''' </summary>
    Private Sub btn_French_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_French.Click
        ' This is the same file path and overwrite flag as the other handlers. If the write fails,
        ' an exception is thrown before translate_to_French runs, so no French text is applied and
        ' the dialog stays open.
        Dim languageFile As New System.IO.StreamWriter(GlobalVars.appDirectory + "language.txt", False)
        ' "fr" plus a line ending replaces whatever code was stored before.
        languageFile.WriteLine("fr")
        languageFile.Close()

        ' The call comes after Close on the writer, the same order as in the other four handlers.
        translate_to_French()

        ' Only this dialog closes. The French texts stay on the forms that were relabelled.
        Close()
    End Sub

#End Region

#Region "German Translation-Subs"

    ''' <summary>
    ''' Counterpart of translate_To_English for the choice saved as "de" by btn_German_Click,
    ''' assigning the same list of controls.
    ''' </summary>
    Sub translate_to_German()
        ' Like the French sub, this sub assigns some captions in English, such as Exit. Those
        ' lines are still needed so that a text left by an earlier language choice is replaced.
        PodRip.FileToolStripMenuItem1.Text = "Datei"
        PodRip.TransferAllNewSongsToolStripMenuItem.Text = "Alle neuen Titel markieren"
        PodRip.ExitToolStripMenuItem1.Text = "Exit"
        PodRip.EditToolStripMenuItem.Text = "Bearbeiten"
        PodRip.SelectAllToolStripMenuItem.Text = "Check All Shown"
        PodRip.UncheckAllShownToolStripMenuItem.Text = "Uncheck All Shown"
        PodRip.OptionsToolStripMenuItem.Text = "Optionen"
        PodRip.HelpToolStripMenuItem1.Text = "Hilfe"
        PodRip.QuickReferenceToolStripMenuItem.Text = "Quick Reference"
        PodRip.SupportToolStripMenuItem.Text = "Support Website"
        PodRip.AboutToolStripMenuItem1.Text = "Über"

        PodRip.tab_Summary.Text = "Übersicht"
        ' Captions for tabs, labels and check boxes are independent of one another. Translating
        ' one tab header does not change the matching label on that tab.
        PodRip.tab_Songs.Text = "Musik & Video Titelübertragung"
        PodRip.tab_VideoPreview.Text = "Video Preview"

        PodRip.lbl_Name.Text = "iPod Name:"
        PodRip.lbl_Capacity.Text = "Kapazität:"
        PodRip.lbl_TrackCount.Text = "Titel insgesamt:"
        PodRip.lbl_Playlists.Text = "Playlists insgesamt:"

        PodRip.lbl_iPod_Only.Text = "Nicht in iTunes"
        PodRip.lbl_iPodAndiTunes.Text = "Bereits in iTunes"

        ' The English caption "Music Files:" is still assigned so that, for example, "Música:"
        ' from an earlier Spanish choice does not remain.
        PodRip.lbl_Music.Text = "Music Files:"
        PodRip.lbl_VideoFiles.Text = "Videodateien:"

        PodRip.lbl_CurrentArtist.Text = "(Doppelklick auf einen Titel für die Vorschau)"

        PodRip.Label3.Text = "Zeige:"
        PodRip.checkBox_Music.Text = "Musik"
        PodRip.checkBox_Video.Text = "Videos"
        PodRip.checkBox_Unprotected.Text = "Ungeschützt"
        PodRip.checkBox_Protected.Text = "Geschützt"
        PodRip.checkBox_inItunes.Text = "Titel in iTunes"
        PodRip.checkBox_Transfered.Text = "Übertragen"
        ' The German message in NoTracksChecked.TextBox1 quotes 'Check All Tracks', which matches
        ' this English caption more closely than a German one would.
        PodRip.checkBox_checkAll.Text = "Check All Tracks Currently Shown"

        PodRip.lbl_availableVideos.Text = "Verfügbare Videovorschauen (geschützte Videos können nicht als Vorschau gezeigt werden):"
        PodRip.lbl_search.Text = "Suche"

        QuickReference.Label2.Text = "Playlist Copy Tool"
        QuickReference.Label1.Text = "iTunes Track Detection"
        QuickReference.Label4.Text = "Automatic Transfer"
        QuickReference.Label3.Text = "Besuchen Sie uns auf www.music-transfer.example oder per E-Mail an support@music-transfer.example"
        QuickReference.Text = "Kurzanleitung - Pod to PC"
        QuickReference.TextBox2.Text = "Wenn Sie Ihre Musik auf Ihren Computer kopieren, erstellt Pod to PC eine Playlist-Datei, die Sie in iTunes importieren müssen. Diese Datei wird standardmäßig auf dem Desktop gespeichert. Öffnen Sie nach der Übertragung Ihrer Musik iTunes und importieren Sie die Playlist über:" & vbCrLf & " 'Datei' -> 'Mediathek' -> 'Playlist importieren'."
        ' This string ends with a space, which the TextBox keeps as trailing whitespace after the
        ' last sentence. It has no effect on line breaks.
        QuickReference.TextBox1.Text = "Wussten Sie, dass Pod to PC einen Titel auf Ihrem iPod, der schon in iTunes ist, mit einem blauen Haken kennzeichnet? Titel, die nur auf Ihrem iPod (und nicht in iTunes) sind, bekommen einen gelben Stern. Keine Sorge! Wenn Sie einen Titel mit blauem Haken übertragen wollen, überspringt Pod to PC ihn und macht mit dem nächsten weiter, so bleibt Ihre Mediathek frei von Duplikaten! "
        QuickReference.TextBox3.Text = "Wenn Sie Ihre gesamte Musik von Ihrem iPod übertragen möchten, drücken Sie einfach die Schaltfläche Automatic Transfer. Sie überträgt die gesamte Musik auf Ihrem iPod zurück in iTunes. Nur die Titel, die bereits in iTunes sind, werden nicht kopiert! "
        DLG_iTunesIsRunning.TextBox1.Text = "Pod to PC hat festgestellt, dass iTunes geöffnet ist, und die Übertragung funktioniert möglicherweise erst richtig, wenn iTunes geschlossen ist. Es wird empfohlen, iTunes vor der Übertragung zu schließen."
        DLG_iTunesIsRunning.OK_Button.Text = "Weiter"
        DLG_iTunesIsRunning.Text = "Bitte iTunes schließen"
        DLG_Prefs.Text = "Einstellungen - Pod to PC"
        DLG_Prefs.lbl_restoreDefault.Text = "Speicherordner für iTunes-Playlist-Importdateien:"
        DLG_Prefs.Label2.Text = "Zielordner für übertragene Titel:"
        DLG_Prefs.Label1.Text = "Speicherort Ihrer iTunes-Mediathek-Datenbankdatei:"
        DLG_Prefs.Label4.Text = "Die Werte werden beim Schließen von Pod to PC auf die Standardwerte zurückgesetzt."
        DLG_Prefs.GroupBox1.Text = "Zielunterordner für die Übertragung:"
        DLG_Prefs.GroupBox2.Text = "Dateiname für übertragene Titel:"
        NoTracksChecked.Text = "Fehler: Keine Titel ausgewählt"
        ' Only the body text changes here. The dialog's layout and any buttons keep their designer
        ' texts and sizes.
        NoTracksChecked.TextBox1.Text = "Pod to PC konnte keine markierten Titel finden." & vbCrLf & vbCrLf & "Bitte markieren Sie mindestens einen Titel zur Übertragung, indem Sie das Kästchen links neben dem Titelnamen ankreuzen oder die Schaltfläche 'Check All Tracks' drücken, und drücken Sie dann erneut die Schaltfläche zum Starten der Übertragung."
    End Sub
    ''' <summary>
    ''' Same save, relabel and close sequence as btn_English_Click, storing "de".
    ''' </summary>
    Private Sub btn_German_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_German.Click
        ' German choice: the same save, relabel and close order as the other handlers, storing
        ' "de".
        Dim languageFile As New System.IO.StreamWriter(GlobalVars.appDirectory + "language.txt", False)
        languageFile.WriteLine("de")
        languageFile.Close()

        ' The sub is called as translate_to_German. Visual Basic identifiers are case-insensitive,
        ' so the mix of translate_To_ and translate_to_ across the five subs makes no difference
        ' to these calls.
        translate_to_German()

        ' The German texts stay on the other forms after this dialog closes.
        Close()
    End Sub
#End Region

#Region "Italian Translation-Subs"

    ''' <summary>
    ''' Italian counterpart of translate_To_English, assigning the same list of controls.
    ''' </summary>
    Sub translate_To_Italian()
        ' The Italian caption for this item happens to be the same as the English one. It is still
        ' assigned so that a caption from an earlier choice, such as "Fichier" or "Datei", is
        ' replaced.
        PodRip.FileToolStripMenuItem1.Text = "File"
        PodRip.TransferAllNewSongsToolStripMenuItem.Text = "Controlla le nuove traccie"
        PodRip.ExitToolStripMenuItem1.Text = "Uscita"
        PodRip.EditToolStripMenuItem.Text = "Modifica"
        PodRip.SelectAllToolStripMenuItem.Text = "Seleziona tutto"
        PodRip.UncheckAllShownToolStripMenuItem.Text = "Deseleziona tutto"
        PodRip.OptionsToolStripMenuItem.Text = "Opzioni"
        PodRip.HelpToolStripMenuItem1.Text = "Aiuto"
        PodRip.QuickReferenceToolStripMenuItem.Text = "Guida veloce"
        PodRip.SupportToolStripMenuItem.Text = "Sito di Supporto"
        PodRip.AboutToolStripMenuItem1.Text = "Informazioni"

        PodRip.tab_Summary.Text = "Sommario"
        PodRip.tab_Songs.Text = "Trasferimento Musica e Video"
        PodRip.tab_VideoPreview.Text = "Video Preview"

        PodRip.lbl_Name.Text = "Nome dell'Ipod:"
        PodRip.lbl_Capacity.Text = "Capacità:"
        PodRip.lbl_TrackCount.Text = "Numero totale di tracce:"
        ' This is the longest of the four summary captions across the five languages. Any caption
        ' here that grows must still fit the space the designer gave these labels.
        PodRip.lbl_Playlists.Text = "Numero totale di liste di riproduzione:"

        PodRip.lbl_iPod_Only.Text = "Non presente in iTunes"
        PodRip.lbl_iPodAndiTunes.Text = "Già presente in iTunes"

        PodRip.lbl_Music.Text = "Brani musicali:"
        PodRip.lbl_VideoFiles.Text = "Filmati:"

        PodRip.lbl_CurrentArtist.Text = "(doppio-click per un'anteprima del brano)"

        PodRip.Label3.Text = "Mostra:"
        PodRip.checkBox_Music.Text = "Musica"
        PodRip.checkBox_Video.Text = "Video"
        PodRip.checkBox_Unprotected.Text = "Non protetto"
        PodRip.checkBox_Protected.Text = "Protetto"
        PodRip.checkBox_inItunes.Text = "Tracce in iTunes"
        PodRip.checkBox_Transfered.Text = "Trasferiti"
        PodRip.checkBox_checkAll.Text = "Segna tutte le tracce mostrate"

        PodRip.lbl_availableVideos.Text = "Anteprime video disponibili (i video protetti non hanno anteprima):"
        PodRip.lbl_search.Text = "Cerca"

        ' The trailing space is part of the caption string. It is kept exactly as written whenever
        ' Italian is chosen.
        QuickReference.Label2.Text = "Strumento copia Playlist "
        QuickReference.Label1.Text = "Riconoscimentro tracce iTunes"
        QuickReference.Label4.Text = "Trasferimento automatico"
        QuickReference.Label3.Text = "Visitaci a www.music-transfer.example o inviaci un email a support@music-transfer.example"
        QuickReference.Text = "Guida di riferimento rapida - Pod to PC"
        QuickReference.TextBox2.Text = "Quando copi la tua musica sul tuo computer Pod-to-Pc genera una playlist che devi importare in iTunes. Questo file  è salvato in automaticop sul tuo desktop. Dopo aver trasferito la tua musica, apri iTunes e importa la playlist andando su:" & vbCrLf & "Brani' --> 'Libreria' --> 'Importa Playlist'."
        QuickReference.TextBox1.Text = "Sai che Pod-to-Pc indica se una traccia sul tuo iPod è già presente in iTunes associandogli un check in blu? I brani che sono solo nel tuo iPod (e non in iTunes) hanno assegnata una stella gialla. Non ti preoccupare!! Se provi a trasferire un brano con il check blu, Pod-to-Pc lo salta e procede con il successivo così che la tua libreria musicale non avrà problemi di duplicati!"
        QuickReference.TextBox3.Text = "Se vuoi trasferire tutta la tua musica dall'iPod, basta premere il bottone 'Trasferimento Automatico'. In questo modo inizierà il trasferimento su iTunes di tutta la musica presente nel tuo iPod. Le sole tracce che non saranno copiate sono quelle che risultano già presenti in iTunes!  "
        DLG_iTunesIsRunning.TextBox1.Text = "Pod-to-Pc ha individuato che iTunes è aperto e che non si possono effettuare operazioni fintanto che non verrà chiuso. Si raccomanda di chiudere iTunes prima di effettuare trasferimenti."
        DLG_iTunesIsRunning.OK_Button.Text = "Continua"
        DLG_iTunesIsRunning.Text = "Per favore chiudere iTunes"
        DLG_Prefs.Text = "Preferenze - Pod-to-Pc"
        DLG_Prefs.lbl_restoreDefault.Text = "Cartella di salvataggio per la Playlist dei brani importati:"
        DLG_Prefs.Label2.Text = "Cartella di destinazione dei brani trasferiti:"
        DLG_Prefs.Label1.Text = "Posizione della tua Libreria Musicale iTunes:"
        DLG_Prefs.Label4.Text = "I valori sono resettati alla chiusura di Pod to PC."
        DLG_Prefs.GroupBox1.Text = "Sottocartella di destinazione per il trasferimento:"
        DLG_Prefs.GroupBox2.Text = "Nome delle tracce trsferite:"
        NoTracksChecked.Text = "Errore: Nessuna traccia selezionata"
        ' As in the other languages, two vbCrLf in a row leave a blank line between the error
        ' sentence and the instructions.
        NoTracksChecked.TextBox1.Text = "Pod to Pc non può trovare alcuna traccia selezionata." & vbCrLf & vbCrLf & "Per favore indica almeno una traccia da trasferire selezionando la casella sul lato sinistro del nome della traccia, oppure premendo il bottone 'seleziona tutte le tracce', quindi premi nuovamente il bottone 'Avvia il trasferimento'"
    End Sub
    ''' <summary>
    ''' Button1 carries the italian background image and handles the Italian choice. It follows the
    ''' same save, relabel and close sequence as the other buttons, storing "it".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The file is written and closed before translate_To_Italian runs, so a failure to write
        ' leaves every label unchanged and keeps this dialog open.
        Dim languageFile As New System.IO.StreamWriter(GlobalVars.appDirectory + "language.txt", False)
        ' "it" plus a line ending replaces the previous code in language.txt.
        languageFile.WriteLine("it")
        languageFile.Close()

        ' This call is spelled translate_To_Italian, with the same casing as the sub it calls.
        ' Because Visual Basic ignores case, other spellings would work too.
        translate_To_Italian()

        ' Closing here leaves the Italian texts set above on the other forms.
        Close()
    End Sub
#End Region

End Class
