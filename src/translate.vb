''' <summary>
''' Holds the application's user-facing texts as public module fields that default to French, plus
''' shared references to the main, splash and alert forms, so any form can read the current wording.
''' traduction_MESS rewrites these fields in place. Any code other than one containing "FR" gets a
''' small set of English texts, and "it-IT", "de-DE" and "en-US" then get fuller sets. The routine
''' has to run after AppConfig.LangageApplication is set and before forms read the texts, because
''' forms only see whatever value a field holds when they read it. Nothing here restores the French
''' defaults once they have been overwritten.
''' </summary>
Module translate

    ''' <summary>
    ''' Global form handles shared across the program; this module declares them but never assigns
    ''' them, so they stay Nothing until code elsewhere sets them.
    ''' </summary>
    Public FoP As FormP

    Public FoSplash As splashScreen
    Public faP As VisuAlertes

    Public MESS_ContactsSimilaires As String = "Contacts similaires :"

    Public MESS_BestCustomer As String = "Mes meilleurs clients :"
    Public MESS_NoneCustomer As String = "Contacts non récent :"
    Public Label_Contact As String = "Contacts"
    Public Label_CDernier As String = "Dernier: "
    Public MESS_print_fidelite As String = "Impression carte de fidélité" '("Print client fidelity card")
    Public MESS_print_fiche_client As String = "Impression FICHE CLIENT" '("Print client sheet")
    Public MESS_stat As String = "Statistiques" '("Statistics")
    Public MESS_sendmail As String = "Envoi d'un email" '("Send Mail")
    Public MESS_resumecontact As String = "Accueil WelreVel"
    Public MESS_Phonning As String = "Liste d'appel (phoning)" '("Phonning list")
    Public MESS_NewClient As String = "Saisir nouveau client" '("New customer")
    Public MESS_EditClient As String = "Client" '("Customer")
    Public MESS_Result As String = "Résultats" '("Result")
    Public MESS_noResult As String = "Aucun résultat" '("No result")
    Public MESS_search As String = "Recherche en cours" '("search...")
    Public MESS_Delete_User As String = "Voulez vous vraiment supprimer ce contact ?" '("do you really delete this contact?")
    Public MESS_Delete_Element As String = "Voulez vous vraiment supprimer cet élément ?" '("do you really delete this item?")

    ''' <summary>
    ''' Built once during module initialization, with AppConfig.sl as the line separator. Two
    ''' separators in a row leave an empty line, so the text shows as a greeting, a blank line, two
    ''' instruction lines, a blank line and the button hint.
    ''' </summary>
    Public MESS_Start As String = ("Bienvenue sur le logiciel WelreVel !" + AppConfig.sl + AppConfig.sl + "Pour commencer à utiliser le logiciel tout de suite :" + AppConfig.sl + "Veuillez remplir le nom , prénom et email de l'un de vos client." + AppConfig.sl + AppConfig.sl + "Puis appuyer sur ""Ajouter ce Client""") '("welcome to the WelreVel program! " + AppConfig.sl + "To start using the software immediately :" + AppConfig.sl + "Please full the name of one of your customer and his email" + AppConfig.sl + "after press ""add this customer""")

    ''' <summary>
    ''' These customer limits are also read while the limit messages below are being initialized.
    ''' With 30, versionLightLimit becomes "La version light n'autorise que 30 clients en base!".
    ''' Changing the number later does not change that text unless traduction_MESS rebuilds it.
    ''' </summary>
    Public nbclientLight As Integer = 30
    Public nbclientLittle As Integer = 100

    ''' <summary>
    ''' The number is concatenated only at initialization. The it, de and en branches of
    ''' traduction_MESS rebuild this text from the current nbclientLight.
    ''' </summary>
    Public versionLightLimit As String = "La version light n'autorise que " & nbclientLight & " clients en base!" '("the light version allow only 30 customers!")
    ''' <summary>
    ''' No branch of traduction_MESS reassigns this message, so it stays in French whatever the
    ''' language.
    ''' </summary>
    Public versionLittleLimit As String = "La version little n'autorise que " & nbclientLittle & " clients en base!" '("the little version allow only 100 customers!")
    ''' <summary>
    ''' The 350 here is written into the text directly and is not tied to a variable, unlike the two
    ''' messages above.
    ''' </summary>
    Public versionStartLimit As String = "La version start n'autorise que 350 clients en base!" '("the start version allow only 350 customers!")

    Public MESS_champsObligatoires As String = "Au moins un champ obligatoire doit être renseigné" '("At least obligatory fields is needed")

    ''' <summary>
    ''' The continuation lines join into one string, which ends with a semicolon after the
    ''' postal-address label.
    ''' </summary>
    Public MESS_basdenewsletter As String = ("En application de la loi du 6 janvier 1978 relative à " & _
                                             "l'informatique, aux fichiers et aux libertés, vous disposez des " & _
                                             "droits d'opposition, d'accès et de rectification des données vous " & _
                                             "concernant. Vous pouvez exercer ces droits par courrier à " & _
                                             "l’adresse postal: ;") '"According to the law of 6 January 1978 " & _
    '"computing, files and freedoms, you have the right of opposition, accession and amendment of the data concerning you." & _
    '"You can exercise these rights by mail to the postal address: ;")

    Public labelbonus_mess As String = " pour débloquer la fonction ""Points fidélités""" '" to unblock function ""points loyalties""")
    ''' <summary>
    ''' Starts with a space, so it is meant to follow other text when it is displayed.
    ''' </summary>
    Public labelbonus2_mess As String = " pour débloquer la fonction ""Newsletter""" '" to unblock function ""newsletter""")
    Public messbonus_mess As String = "La fonction ""Points fidélités"" est débloquée !" '("Function ""points loyalties"" is unblocked !")
    Public messbonus2_mess As String = "La fonction ""Newsletter"" est débloquée !" '("Function ""newsletter"" is unblocked !")

    Public MESS_ProOnly As String = "Seulement dans la version PRO" '("Only on the pro version")

    Public MESS_VeuillezSaisirUnTitre As String = "Veuillez saisir un titre pour votre document :" '("Please enter a title for your document:")
    Public TRAD_Titre As String = "Titre :"

    ''' <summary>
    ''' Applies the language in two layers: a generic English layer for any code without "FR", then
    ''' a full override for three exact codes. Each field is overwritten with a constant or a
    ''' freshly built string, so calling it twice with the same language gives the same result.
    ''' Calling it after switching back to French leaves the earlier translation in place.
    ''' </summary>
    Sub traduction_MESS()


        ' IndexOf is case-sensitive here. "fr-FR" matches at index 3 and skips everything, so the
        ' French defaults stay. "es-ES" gives -1, gets only the English texts below, and keeps
        ' French for every other field.
        If AppConfig.LangageApplication.IndexOf("FR") = -1 Then


            ' These five texts change for every non-French code, before any of the specific blocks
            ' below run.
            MESS_ProOnly = "Only on version Pro!"
            MESS_Delete_Element = "Do you really want to delete this item?"


            ' The it-IT block replaces this text again, while de-DE and en-US keep this English
            ' wording.
            MESS_Phonning = "List phoning"
            Label_CDernier = "Last: "
            TRAD_Titre = "Title :"


            ' Here ends the generic layer. A code such as "it-CH" stops after this point, because
            ' the blocks below compare the whole string.
            MESS_VeuillezSaisirUnTitre = "Please enter a title for your document :"


            'traduction
            If AppConfig.LangageApplication = "it-IT" Then

                ' Only the exact code "it-IT" reaches this block, and its assignments override the
                ' generic English ones above.
                MESS_NewClient = "Nuovo cliente"
                MESS_EditClient = "Cliente"

                ' This uses the same layout as the French default: greeting, blank line, two
                ' instruction lines, blank line, then the button hint.
                MESS_Start = ("Benvenuti al WelreVel software!" + AppConfig.sl + AppConfig.sl + _
                "Per iniziare a utilizzare immediatamente il software :" + AppConfig.sl + _
                "Si prega di compilare il nome e l'una e-mail del vostro cliente." + AppConfig.sl + _
                AppConfig.sl + "Quindi premere "" Aggiungi Cliente """)


                MESS_NoneCustomer = "Non contattato recement"
                MESS_BestCustomer = "Migliori clienti"

                MESS_print_fiche_client = "Stampa dei dati dei clienti"
                ' Overrides the English "List phoning" set by the generic layer.
                MESS_Phonning = "Telefonare lista chiamate"
                MESS_ContactsSimilaires = "Contatti simili"
                MESS_print_fidelite = "Stampare carta fedeltà"
                MESS_stat = "Statistica"
                MESS_sendmail = "e-mail"
                MESS_resumecontact = "Sintesi dei contatti"


                ' Rebuilt from the current nbclientLight, so a limit changed before this call
                ' shows up in the message.
                versionLightLimit = "La versione light consente solo " & nbclientLight & " clienti in base!"
                versionStartLimit = "Versione Start permette solo 350 base di clienti!"


                MESS_champsObligatoires = "Almeno un campo obbligatorio deve essere riempito"

                MESS_Result = "risultati"
                MESS_noResult = "Nessun risultato"
                MESS_search = "Ricerca in corso"
                MESS_Delete_User = "Vuoi davvero cancellare questo contatto?"


                ' The continuation lines join into one string ending in ":;", the same shape as
                ' the French default.
                MESS_basdenewsletter = ("Secondo la legge del 6 gennaio 1978 in materia di computer, i file " & _
                                       "e le libertà, avete il diritto di opporsi, accesso e di rettifica " & _
                                        "dei dati che vi riguardano. È possibile esercitare tali diritti tramite " & _
                                        "posta ordinaria a:;")


                ' Replaces the French leading-space text, so the line that displays it will show
                ' this wording instead.
                labelbonus_mess = " to unblock function ""Pts fedeltà"""


                labelbonus2_mess = " to unblock function ""Newsletter"""


                messbonus_mess = "Function ""Points Loyalties"" is unblock !"


                messbonus2_mess = "Function ""Newsletter"" is unblock !"

            End If

            'traduction
            If AppConfig.LangageApplication = "de-DE" Then

                ' Reached only for the exact code "de-DE". It mirrors the Italian block field by
                ' field but leaves MESS_print_fiche_client and MESS_Phonning unchanged.
                MESS_NewClient = "Neuer Kunde"
                MESS_EditClient = "Kunde"

                ' Built with AppConfig.sl at call time, so it uses the separator's current value
                ' rather than the one at startup.
                MESS_Start = ("Herzlich Willkommen Sie auf der WelreVel-Software!" + AppConfig.sl + AppConfig.sl + _
                "Starten Sie die Software sofort verwenden:" + AppConfig.sl + _
                "Bitte füllen Sie Name, Vorname und e-Mail einer Ihrer Kunden." + AppConfig.sl + _
                AppConfig.sl + "Dann drücken Sie ""Hinzufügen""")


                MESS_NoneCustomer = "Non-neue Kunden"
                MESS_BestCustomer = "besten Kunden"

                MESS_ContactsSimilaires = "Ähnliche Kontakte"
                MESS_print_fidelite = "Treue-Karte drucken"
                MESS_stat = "Statistik"
                MESS_sendmail = "e-mail"
                MESS_resumecontact = "Übersicht Kontakte"


                ' Rebuilt from nbclientLight, the same way as the other language branches.
                versionLightLimit = "Die Light-Version erlaubt nur " & nbclientLight & " Clients in der Grundlagenforschung!"
                versionStartLimit = "Start-Version erlaubt nur 350 Kunden Basis!"


                MESS_champsObligatoires = "Mindestens ein erforderliches Feld muss ausgefüllt werden"

                MESS_Result = "Ergebnisse"
                MESS_noResult = "Keine Ergebnisse"
                MESS_search = "Suche im Ganges"
                MESS_Delete_User = "Wirklich löschen diesen Kontakt?"


                ' The continuation lines join into one string that ends in "an:;".
                MESS_basdenewsletter = ("Nach dem Gesetz vom 6. Januar 1978 in Bezug auf Computer, Dateien und " & _
                                        "Freiheiten, haben Sie das Recht auf Widerspruch, Zugang und Berichtigung " & _
                                        "der Sie betreffenden Daten. Sie können diese Rechte ausüben, per " & _
                                        "Post an:;")


                ' The leading space is kept so the text can be appended after other label text.
                labelbonus_mess = " to unblock function ""Verwaltungspunkt-Loyalität"""


                labelbonus2_mess = " to unblock function ""Newsletter"""


                messbonus_mess = "Function ""Points Loyalties"" is unblock !"


                messbonus2_mess = "Function ""Newsletter"" is unblock !"
            End If

            'English / Anglais
            If AppConfig.LangageApplication = "en-US" Then

                ' Reached only for "en-US". Other English codes such as "en-GB" keep only the
                ' generic layer above.
                MESS_NewClient = "New customer"
                MESS_EditClient = "Customer"
                ' Its separator layout matches the other language versions of the welcome message.
                MESS_Start = ("Welcome to the WelreVel software!" + AppConfig.sl + AppConfig.sl + _
                 "To start using the software immediately:" + AppConfig.sl + _
                 "Please complete the name, first name and email of one of your client." + AppConfig.sl + _
                 AppConfig.sl + "Then press "" add customer""")
                MESS_NoneCustomer = "Not contacted recently"
                MESS_BestCustomer = "Best customers"
                MESS_ContactsSimilaires = "Similar contacts"
                MESS_print_fidelite = "Print Fidelity card"
                MESS_stat = "Statistics"
                MESS_sendmail = "e-mail"
                MESS_resumecontact = "Summary contacts"

                ' With nbclientLight = 30 this gives "The light version allows only 30 customer in
                ' base!".
                versionLightLimit = "The light version allows only " & nbclientLight & " customer in base!"
                versionStartLimit = "The start version allows only 350 clients in base!"

                MESS_champsObligatoires = "At least one required field must be filled"

                MESS_Result = "results"
                MESS_noResult = "No result"
                MESS_search = "Search ..."
                MESS_Delete_User = "Do really delete you this contact?"

                ' The continuation lines join into one string that ends after the postal-address
                ' label.
                MESS_basdenewsletter = ("Pursuant to the Act of January 6, 1978 relating to data processing, " & _
                                        "files and freedoms, you have the rights of opposition, access and rectification " & _
                                        "of data about you. You can exercise these rights by mail to the postal address:;")

                ' Together with the next three fields, this keeps the bonus texts consistent with
                ' the English names used in the other branches.
                labelbonus_mess = " to unblock function ""Points Loyalties"""
                labelbonus2_mess = " to unblock function ""Newsletter"""

                messbonus_mess = "Function ""Points Loyalties"" is unblock !"
                messbonus2_mess = "Function ""Newsletter"" is unblock !"

            End If

        End If
    End Sub

End Module
