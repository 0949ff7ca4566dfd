''' <summary>
''' The texts of the download tool, index LG_Sel: 0 French, 1 English, 2 German, 3 Spanish, 4 Italian.
''' </summary>
Module Langue
    ''' <summary>
    ''' Every array here has five entries in the order of LG_Sel. A language added here needs the
    ''' range check in Load_Config_Form widened too.
    ''' </summary>
    Public LG_Menu_Params() As String = New String() {"Paramètres", "Settings", "Einstellungen", "Parámetros", "Impostazioni"}
    Public LG_Menu_Quit() As String = New String() {"Quitter", "Quit", "Beenden", "Salir", "Esci"}
    Public LG_Menu_About() As String = New String() {"A propos", "About", "Über", "Acerca de", "Informazioni"}
    Public LG_ErrConfigFile() As String = New String() {"Fichier de préférences introuvable ou illisible. Lancez le logiciel de gestion et enregistrez vos préférences.", "Preferences file missing or unreadable. Start the manager and save your preferences.", "Einstellungsdatei fehlt oder ist unlesbar. Starten Sie die Verwaltung und speichern Sie Ihre Einstellungen.", "Archivo de preferencias ausente o ilegible. Inicie el gestor y guarde sus preferencias.", "File delle preferenze mancante o illeggibile. Avviate il gestore e salvate le preferenze."}
    Public LG_AutoDwlPeriod() As String = New String() {"Relevé automatique :", "Automatic download:", "Automatischer Abruf:", "Descarga automática:", "Scaricamento automatico:"}
    ''' <summary>
    ''' The first index is the language and the second is the download period from 0 (never) to 6
    ''' (every N days). For example, (0, 4) gives "une fois par semaine".
    ''' </summary>
    Public LG_AutoDwlPeriodList(,) As String = New String(,) {
        {"jamais", "une fois par jour au démarrage", "toutes les heures", "toutes les 24 heures", "une fois par semaine", "une fois par mois", "tous les N jours"},
        {"never", "once a day at start-up", "every hour", "every 24 hours", "once a week", "once a month", "every N days"},
        {"nie", "einmal täglich beim Start", "stündlich", "alle 24 Stunden", "einmal pro Woche", "einmal pro Monat", "alle N Tage"},
        {"nunca", "una vez al día al iniciar", "cada hora", "cada 24 horas", "una vez por semana", "una vez al mes", "cada N días"},
        {"mai", "una volta al giorno all'avvio", "ogni ora", "ogni 24 ore", "una volta alla settimana", "una volta al mese", "ogni N giorni"}}
    ''' <summary>
    ''' The placeholders keep the same meaning in every language even where the word order changes:
    ''' {0} is the last download date, {1} the group and {2} the date the module reports.
    ''' </summary>
    Public LG_Textdefaut_Pile() As String = New String() {"Défaut d'horloge : le groupe {1} indique la date {2} alors que le dernier relevé date du {0}. Vérifiez la pile du module.", "Clock fault: group {1} reports {2} while the last reading is dated {0}. Check the module's battery.", "Uhrfehler: Gruppe {1} meldet {2}, der letzte Abruf ist vom {0}. Prüfen Sie die Batterie des Moduls.", "Fallo de reloj: el grupo {1} indica {2} mientras que la última lectura es del {0}. Compruebe la pila del módulo.", "Errore dell'orologio: il gruppo {1} indica {2} mentre l'ultima lettura è del {0}. Controllate la batteria del modulo."}
    Public LG_Params_Folder() As String = New String() {"Dossier des données :", "Data folder:", "Datenordner:", "Carpeta de datos:", "Cartella dei dati:"}
    Public LG_Parcourir() As String = New String() {"Parcourir...", "Browse...", "Durchsuchen...", "Examinar...", "Sfoglia..."}
    Public LG_Params_Start_App() As String = New String() {"Démarrer avec Windows", "Start with Windows", "Mit Windows starten", "Iniciar con Windows", "Avvia con Windows"}
    ''' <summary>
    ''' The trailing space separates the label from the date or LG_Jamais, which Form_Params appends
    ''' directly.
    ''' </summary>
    Public LG_Params_Last_Download() As String = New String() {"Dernier relevé : ", "Last download: ", "Letzter Abruf: ", "Última descarga: ", "Ultimo scaricamento: "}
    ''' <summary>
    ''' This word is appended after LG_Params_Last_Download when Date_Download has 0 ticks.
    ''' </summary>
    Public LG_Jamais() As String = New String() {"jamais", "never", "nie", "nunca", "mai"}
    Public LG_Ok() As String = New String() {"Ok", "Ok", "OK", "Aceptar", "OK"}
    ''' <summary>
    ''' These are the same words as the "Annuler" set used by 001's forms.
    ''' </summary>
    Public LG_Cancel() As String = New String() {"Annuler", "Cancel", "Abbrechen", "Cancelar", "Annulla"}
End Module
