' Keeps clients and their notes in memory and derives totals, loyalty points, display strings,
' sort keys and CSV lines from them. Cclient holds one client's fields and owns a Cnotes list.
' Money totals, points and age are recomputed from that list and from the birth date on every
' read. Cclients is an ArrayList of clients addressed by position and searched by ID with linear
' scans; its sorts and sums skip any client whose issupp is not 0. Cnote stores its amount as
' text, which Cnote and Cnotes parse into numbers. Cnotes.Remove hands a removed note to
' translate.FoP.notesSupp. Cconseil is a separate small record with an ID, a text and a language.
Imports System.Xml.Serialization
''' <summary>
''' One client. Contact fields are plain properties, while points, age and the joined address and
''' contact strings are computed from the fields and notes each time they are read.
''' </summary>
Public Class Cclient
    Private _ID As String
    Private _IDB As Integer
    Private _nom As String
    Private _prenom As String
    Private _batiment As String
    Private _mail As String
    Private _tel As String
    Private _port As String
    Private _adresse As String
    Private _codepostal As String
    Private _commune As String
    Private _dossier As String
    Private _reference As String
    ''' <summary>
    ''' Tells whether _DateNaissance holds a real birth date; an unset Date field keeps the type's
    ''' default value, so readers must test this flag first.
    ''' </summary>
    Private _haveDateNaissance As Boolean = False
    Private _DateNaissance As Date
    Private _havemail As Boolean

    Private _etat As Integer
    ''' <summary>
    ''' Cclients treats 0 as a live client: CountValid, SortByAlpha, SortByTime, allTransactSum and
    ''' allTransactByTranche all leave out clients with any other value.
    ''' </summary>
    Private _issupp As Integer


    Private _tendance As String
    Private _commentaire As String

    Private _tags As String

    Private _date_debut As Date
    Private _intouch As Integer
    ''' <summary>
    ''' Created in the constructor, so every new client starts with an empty, non-Nothing note list
    ''' that total_transac, total_fidelite and alltransac read from.
    ''' </summary>
    Public notes As Cnotes

    Private _histo_fidelite As String
    ''' <summary>
    ''' Manual adjustment added to the points computed from the notes; it may be negative, and
    ''' total_fidelite floors the final result at 0.
    ''' </summary>
    Private _delta_fidelite As Integer = 0
    Public _total_transac As Single
    Sub New()
        notes = New Cnotes
        _havemail = False
        ' The GUID text gives uniqueness; the hour, minute and millisecond are appended as plain
        ' numbers with no padding or separator.
        _ID = System.Guid.NewGuid.ToString & Date.Now.Hour & Date.Now.Minute & Date.Now.Millisecond
    End Sub
    Public Property ID As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property
    ''' <summary>
    ''' Cclients.Add writes the list size plus one here before it checks for duplicates, so this is
    ''' a 1-based position at add time, even for a client that Add then rejects.
    ''' </summary>
    Public Property IDB As String
        Get
            Return _IDB
        End Get
        Set(ByVal value As String)
            _IDB = value
        End Set
    End Property
    Public Property intouch As Integer
        Get
            Return _intouch
        End Get
        Set(ByVal value As Integer)
            _intouch = value
        End Set
    End Property
    ''' <summary>
    ''' Reading always returns the live sum of the notes through Cnotes.getTotal.
    ''' </summary>
    Public Property total_transac As Single
        Get
            Return notes.getTotal
        End Get
        Set(ByVal value As Single)
            _total_transac = value
        End Set
    End Property
    ''' <summary>
    ''' Points are the whole part of the notes total divided by AppConfig.var_fidelitee, plus
    ''' _delta_fidelite, never below 0. Example: a total of 257.5 with a rate of 10 gives Fix(25.75)
    ''' = 25, and a delta of -30 then gives -5, which is returned as 0.
    ''' </summary>
    Public ReadOnly Property total_fidelite As Integer
        Get
            Dim v As Integer
            ' A rate of 0 is rewritten to 1 in the shared AppConfig itself, not only here, so the
            ' division cannot be by zero and later readers also see 1.
            If AppConfig.var_fidelitee = 0 Then
                AppConfig.var_fidelitee = 1
            End If
            ' Fix truncates toward zero, so a negative total also moves toward zero: -7.5 with a
            ' rate of 1 gives -7.
            v = Fix(notes.getTotal / AppConfig.var_fidelitee)

            v = v + _delta_fidelite
            If v < 0 Then v = 0
            Return v
        End Get
    End Property
    Public Property tendance As String
        Get
            Return _tendance
        End Get
        Set(ByVal value As String)
            _tendance = value
        End Set
    End Property

    Public Property Etat As Integer
        Get
            Return _etat
        End Get
        Set(ByVal value As Integer)
            _etat = value
        End Set
    End Property
    Public Property nom As String
        Get
            Return _nom
        End Get
        Set(ByVal value As String)
            _nom = value
        End Set
    End Property
    Public Property prenom As String
        Get
            Return _prenom
        End Get
        Set(ByVal value As String)
            _prenom = value
        End Set
    End Property
    Public Property batiment As String
        Get
            Return _batiment
        End Get
        Set(ByVal value As String)
            _batiment = value
        End Set
    End Property
    Public Property mail As String
        Get
            Return _mail
        End Get
        Set(ByVal value As String)
            _mail = value
        End Set
    End Property
    Public Property tel As String
        Get
            Return _tel
        End Get
        Set(ByVal value As String)
            _tel = value
        End Set
    End Property
    Public Property port As String
        Get
            Return _port
        End Get
        Set(ByVal value As String)
            _port = value
        End Set
    End Property

    Public Property adresse As String
        Get
            Return _adresse
        End Get
        Set(ByVal value As String)
            _adresse = value
        End Set
    End Property

    Public Property codepostal As String
        Get
            Return _codepostal
        End Get
        Set(ByVal value As String)
            _codepostal = value
        End Set
    End Property
    Public Property commune As String
        Get
            Return _commune
        End Get
        Set(ByVal value As String)
            _commune = value
        End Set
    End Property
    Public Property dossier As String
        Get
            Return _dossier
        End Get
        Set(ByVal value As String)
            _dossier = value
        End Set
    End Property
    Public Property reference As String
        Get
            Return _reference
        End Get
        Set(ByVal value As String)
            _reference = value
        End Set
    End Property
    Public Property DateNaissance As Date
        Get
            Return _DateNaissance
        End Get
        Set(ByVal value As Date)
            _DateNaissance = value
        End Set
    End Property
    Public Property haveDateNaissance As Boolean
        Get
            Return _haveDateNaissance
        End Get
        Set(ByVal value As Boolean)
            _haveDateNaissance = value
        End Set
    End Property
    Public ReadOnly Property getAge As Integer
        Get
            ' Days are divided by 365.25 to absorb leap years. The age is the whole years lived,
            ' so 10,800 days (about 29.57 years) gives 29. A client with no birth date still gets
            ' a value, computed from the default Date, so check haveDateNaissance first.
            Return Int(DateDiff("d", _DateNaissance, Now) / 365.25)
        End Get
    End Property

    Public Property histo_fidelite As String
        Get
            Return _histo_fidelite
        End Get
        Set(ByVal value As String)
            _histo_fidelite = value
        End Set
    End Property


    Public Property delta_fidelite As Integer
        Get
            Return _delta_fidelite
        End Get
        Set(ByVal value As Integer)
            _delta_fidelite = value
        End Set
    End Property

    Public Property commentaire As String
        Get
            Return _commentaire
        End Get
        Set(ByVal value As String)
            _commentaire = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing is replaced by "" and stored, so callers can use string methods on tags without a
    ''' null check.
    ''' </summary>
    Public Property tags As String
        Get
            If _tags Is Nothing Then _tags = ""
            Return _tags
        End Get
        Set(ByVal value As String)
            _tags = value
        End Set
    End Property

    Public Property date_debut As Date
        Get
            Return _date_debut
        End Get
        Set(ByVal value As Date)
            _date_debut = value
        End Set
    End Property

    Public Property issupp As Integer
        Get
            Return _issupp
        End Get
        Set(ByVal value As Integer)
            _issupp = value
        End Set
    End Property

    Public Property havemail As Boolean
        Get
            Return _havemail
        End Get
        Set(ByVal value As Boolean)
            _havemail = value
        End Set
    End Property

    ''' <summary>
    ''' Reading joins each note's commentaire in list order with no separator, so "A" and "B" give
    ''' "AB".
    ''' </summary>
    Public Property alltransac As String
        Set(ByVal value As String)

        End Set
        Get
            Dim s As String = ""
            For i = 0 To notes.Count - 1
                Dim n As Cnote = notes(i)
                s += n.commentaire

            Next
            Return s
        End Get
    End Property
    ''' <summary>
    ''' Joins building, street, postal code and town with AppConfig.sl, skipping parts that are
    ''' blank after Trim, so there is never a leading or doubled separator. The untrimmed value is
    ''' appended. Trim is called on all four fields, so none of them may be Nothing.
    ''' </summary>
    Public ReadOnly Property fullAdresse As String
        Get
            Dim s As String = ""
            If _batiment.Trim <> "" Then
                s = _batiment
            End If
            If _adresse.Trim <> "" Then
                If s <> "" Then s = s + AppConfig.sl
                s = s + _adresse
            End If
            If _codepostal.Trim <> "" Then
                If s <> "" Then s = s + AppConfig.sl
                s = s + _codepostal
            End If
            If _commune.Trim <> "" Then
                If s <> "" Then s = s + AppConfig.sl
                s = s + _commune
            End If
            Return s
        End Get
    End Property
    ''' <summary>
    ''' Same joining rule as fullAdresse, applied to phone, mobile and mail in that order; none of
    ''' the three may be Nothing.
    ''' </summary>
    Public ReadOnly Property fullContact As String
        Get
            Dim s As String = ""
            If _tel.Trim <> "" Then
                s = _tel
            End If
            If _port.Trim <> "" Then
                If s <> "" Then s = s + AppConfig.sl
                s = s + _port
            End If

            If _mail.Trim <> "" Then
                If s <> "" Then s = s + AppConfig.sl
                s = s + _mail
            End If

            Return s
        End Get
    End Property
    ''' <summary>
    ''' Builds three blocks: phones, then address, then mail prefixed "mail : ". A double separator
    ''' goes before a non-blank building and before the mail, and a single one goes elsewhere.
    ''' Example: tel "01", batiment "B" and mail "m" give "01" sl sl "B" sl sl "mail : m". With a
    ''' blank building, the street follows the phones after a single separator.
    ''' </summary>
    Public ReadOnly Property fullForList As String
        Get
            Dim s As String = ""

            If _tel.Trim <> "" Then
                s = _tel
            End If
            If _port.Trim <> "" Then
                If s <> "" Then s = s + AppConfig.sl
                s = s + _port
            End If
            If _batiment.Trim <> "" Then
                If s <> "" Then s = s + AppConfig.sl + AppConfig.sl
                s = s + _batiment
            End If
            If _adresse.Trim <> "" Then
                If s <> "" Then s = s + AppConfig.sl
                s = s + _adresse
            End If
            If _codepostal.Trim <> "" Then
                If s <> "" Then s = s + AppConfig.sl
                s = s + _codepostal
            End If
            If _commune.Trim <> "" Then
                If s <> "" Then s = s + AppConfig.sl
                s = s + _commune
            End If
            If _mail.Trim <> "" Then
                If s <> "" Then s = s + AppConfig.sl + AppConfig.sl
                s = s + "mail : " + _mail
            End If
            Return s
        End Get
    End Property
    Private _isnew As Boolean = False
    Property isnew As Boolean
        Get
            Return _isnew
        End Get
        Set(ByVal value As Boolean)
            _isnew = value
        End Set
    End Property
    ''' <summary>
    ''' Cclients.FindAllTime sets this to True when it fills in date_debut, marking the record as
    ''' changed.
    ''' </summary>
    Private _ismodif As Boolean = False
    Property ismodif As Boolean
        Get
            Return _ismodif
        End Get
        Set(ByVal value As Boolean)
            _ismodif = value
        End Set
    End Property
    Private _issuppdistant As Boolean = False
    Property issuppdistant As Boolean
        Get
            Return _issuppdistant
        End Get
        Set(ByVal value As Boolean)
            _issuppdistant = value
        End Set
    End Property
    Private _have_alerte As Boolean = False

    Property have_alerte As Boolean
        Get
            Return _have_alerte
        End Get
        Set(ByVal value As Boolean)
            _have_alerte = value
        End Set
    End Property
    Private _date_alerte As Date
    Property date_alerte As Date
        Get
            Return _date_alerte
        End Get
        Set(ByVal value As Date)
            _date_alerte = value
        End Set
    End Property

    Public Sub Save()

    End Sub

    ''' <summary>
    ''' Column names in the same order as the fields of toCvs; the two must change together.
    ''' </summary>
    Public Function toHeader() As String


        Return "Name;Surname;Email;Tel;Port;Bat;Adresse;PostalCode;Town"

    End Function
    Public Function toCvs() As String


        ' Columns must stay in the order of toHeader. A ";" inside a field is written as ",", so
        ' that it adds no column. A Nothing field is written as empty.
        Return Replace(_nom, ";", ",") + ";" + Replace(_prenom, ";", ",") + ";" + Replace(_mail, ";", ",") + ";" + Replace(_tel, ";", ",") + ";" + Replace(_port, ";", ",") + ";" + Replace(_batiment, ";", ",") + ";" + Replace(_adresse, ";", ",") + ";" + Replace(_codepostal, ";", ",") + ";" + Replace(_commune, ";", ",")

    End Function

    ''' <summary>
    ''' Builds a key of year, two-digit month, two-digit day, "_" and ID, so that ordinal order of
    ''' the keys follows date_debut. The ID suffix keeps keys distinct for clients that share a day.
    ''' Example: month 3 and day 7 give "0307" after the year.
    ''' </summary>
    Public ReadOnly Property toSortTime As String
        Get
            Dim a As Integer = _date_debut.Year


            ' A year below 1900, which includes an unset Date, becomes 9999, so clients without a
            ' start date sort after all dated ones.
            If a < 1900 Then a = 9999
            ' The month becomes text by implicit conversion. One digit is padded with "0" so that
            ' "10" sorts after "09" and not between "1" and "2".
            Dim m As String = _date_debut.Month
            If m.Length = 1 Then m = "0" + m

            Dim j As String = _date_debut.Day

            If j.Length = 1 Then j = "0" + j

            Return a.ToString + m + j + "_" + _ID

        End Get
    End Property
End Class

''' <summary>
''' Ordered list of clients backed by an ArrayList and addressed by position. Every lookup by ID
''' scans the whole list, and the sort methods return new Cclients that hold the same client
''' objects.
''' </summary>
Public Class Cclients
    Implements System.Collections.IEnumerable

    Implements System.Collections.ICollection


    Private _CStructures As New ArrayList
    Private one_Synchro As Integer

    ReadOnly Property Count() As Integer Implements ICollection.Count
        Get
            Return Me._CStructures.Count
        End Get
    End Property

    ''' <summary>
    ''' Counts only clients whose issupp is 0, while Count includes all of them.
    ''' </summary>
    ReadOnly Property CountValid() As Integer

        Get
            Dim j As Integer = 0
            For i = 0 To (_CStructures.Count - 1)
                Dim c As Cclient = _CStructures.Item(i)
                If c.issupp = 0 Then j += 1
            Next

            Return j
        End Get
    End Property
    ''' <summary>
    ''' An index out of range, or an element that cannot be cast, returns Nothing instead of
    ''' throwing, so callers must test the result.
    ''' </summary>
    Default ReadOnly Property Item(ByVal Key As Integer) As Cclient
        Get
            Try
                Return CType(_CStructures.Item(Key), Cclient)
            Catch ex As Exception
            End Try

            Return Nothing

        End Get
    End Property
    ''' <summary>
    ''' Removes only the first client with the matching ID, and leaves the list unchanged if there
    ''' is none. Exit For is needed because RemoveAt shifts later items down while the loop bound
    ''' stays fixed.
    ''' </summary>
    Public Sub Remove(ByVal ID As String)
        For i = 0 To (_CStructures.Count - 1)
            Dim b As Cclient = CType(_CStructures.Item(i), Cclient)
            If b.ID = ID Then
                _CStructures.RemoveAt(i)
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Returns the position of the first client whose ID matches.
    ''' </summary>
    Public Function getIntBase(ByVal ID As String) As Integer
        For i = 0 To (_CStructures.Count - 1)
            Dim b As Cclient = CType(_CStructures.Item(i), Cclient)
            If b.ID = ID Then
                Return i
            End If
        Next


    End Function
    ''' <summary>
    ''' Returns True when any client has the same mail ignoring case, where a blank mail never
    ''' matches. The name test runs only when the mail found nothing. Both nom and prenom must then
    ''' be equal after WriteUserFolder.renametransaction is applied to each side. Scans run to the
    ''' end of the list even after a match. Because And evaluates both operands, b.mail must not be
    ''' Nothing.
    ''' </summary>
    Public Function isAlwaysHere(ByVal mail As String, nom As String, prenom As String) As Boolean
        Dim bo As Boolean = False
        Dim i As Integer = 0


        For i = 0 To (_CStructures.Count - 1)
            Dim b As Cclient = CType(_CStructures.Item(i), Cclient)
            If b.mail.ToLower = mail.ToLower And mail.Trim <> "" Then
                bo = True

            End If
        Next
        If bo = False Then
            For i = 0 To (_CStructures.Count - 1)
                Dim b As Cclient = CType(_CStructures.Item(i), Cclient)
                If WriteUserFolder.renametransaction(b.nom) = WriteUserFolder.renametransaction(nom) Then
                    If WriteUserFolder.renametransaction(b.prenom) = WriteUserFolder.renametransaction(prenom) Then
                        bo = True

                    End If
                End If
            Next
        End If

        Return bo
    End Function
    ''' <summary>
    ''' Scans the whole list and keeps overwriting br, so if IDs repeat the last match is returned;
    ''' no match gives Nothing.
    ''' </summary>
    Public Function GetByID(ByVal ID As String) As Cclient
        Dim br As Cclient = Nothing
        Dim i As Integer

        For i = 0 To (_CStructures.Count - 1)
            Dim b As Cclient = CType(_CStructures.Item(i), Cclient)
            If b.ID = ID Then
                br = b
            End If
        Next
        Return br

    End Function

    ''' <summary>
    ''' IDB is assigned before the duplicate test, so a rejected client still has its IDB changed.
    ''' The client is appended only when no stored client has the same ID.
    ''' </summary>
    Public Sub Add(ByRef Vobj As Cclient)
        Vobj.IDB = _CStructures.Count + 1
        Dim i As Integer
        Dim bo As Boolean = False
        For i = 0 To (_CStructures.Count - 1)
            Dim b As Cclient = CType(_CStructures.Item(i), Cclient)
            If Vobj.ID = b.ID Then
                bo = True
            End If
        Next
        If bo = False Then _CStructures.Add(Vobj)
    End Sub

    ''' <summary>
    ''' Builds a key of nom, prenom and ID for each live client and sorts the keys with
    ''' ArrayList.Sort's default comparer. It then rescans the list for each key and adds the
    ''' matching client to a new collection. Example: nom "B" sorts after nom "A" whatever the
    ''' prenom. Because res.Add rewrites IDB, the shared client objects are renumbered 1, 2, … in
    ''' sorted order. The nested scan makes the cost grow with the square of the list size.
    ''' </summary>
    Function SortByAlpha() As Cclients
        Dim res As Cclients = New Cclients
        Dim coll As ArrayList = New ArrayList
        Dim i As Integer
        For i = 0 To (_CStructures.Count - 1)
            Dim b As Cclient = CType(_CStructures.Item(i), Cclient)
            If b.issupp = 0 Then
                coll.Add(b.nom + b.prenom + b.ID)
            End If
        Next
        coll.Sort()
        For Each c In coll
            For i = 0 To (_CStructures.Count - 1)
                Dim b As Cclient = CType(_CStructures.Item(i), Cclient)
                If b.issupp = 0 Then
                    If c = b.nom + b.prenom + b.ID Then
                        res.Add(b)
                    End If
                End If
            Next
        Next
        Return res
    End Function

    ''' <summary>
    ''' Same procedure as SortByAlpha using toSortTime keys, so the oldest start date comes first
    ''' and clients with no start date come last. IDB is renumbered in the same way.
    ''' </summary>
    Function SortByTime() As Cclients
        Dim res As Cclients = New Cclients
        Dim coll As ArrayList = New ArrayList
        Dim i As Integer
        For i = 0 To (_CStructures.Count - 1)
            Dim b As Cclient = CType(_CStructures.Item(i), Cclient)
            If b.issupp = 0 Then
                coll.Add(b.toSortTime)

            End If
        Next
        coll.Sort()
        For Each c In coll
            For i = 0 To (_CStructures.Count - 1)
                Dim b As Cclient = CType(_CStructures.Item(i), Cclient)
                If b.issupp = 0 Then
                    If c = b.toSortTime Then
                        res.Add(b)
                    End If
                End If
            Next
        Next
        Return res
    End Function
    ''' <summary>
    ''' Sums the notes total of live clients only; each total is parsed afresh by Cnotes.getTotal.
    ''' </summary>
    Public Function allTransactSum() As Single
        Dim sum As Single = 0
        For i = 0 To (_CStructures.Count - 1)
            Dim b As Cclient = CType(_CStructures.Item(i), Cclient)
            If b.issupp = 0 Then

                sum += b.notes.getTotal
            End If
        Next
        Return sum
    End Function
    ''' <summary>
    ''' A min of -1 selects live clients without a birth date, and max is then ignored. Otherwise it
    ''' selects live clients with a birth date whose getAge lies between min and max inclusive.
    ''' Example: with 18 and 25, ages 18 and 25 count and 26 does not.
    ''' </summary>
    Public Function allTransactByTranche(min As Integer, max As Integer) As Single
        Dim sum As Single = 0
        For i = 0 To (_CStructures.Count - 1)
            Dim b As Cclient = CType(_CStructures.Item(i), Cclient)
            If b.issupp = 0 Then
                If Not min = -1 Then
                    If b.haveDateNaissance = True Then
                        If b.getAge >= min And b.getAge <= max Then
                            sum += b.notes.getTotal
                        End If
                    End If

                Else

                    If b.haveDateNaissance = False Then
                        sum += b.notes.getTotal
                    End If
                End If
            End If
        Next
        Return sum
    End Function
    ''' <summary>
    ''' Gives every client whose start year is below 1900 the date of the note at position 0, which
    ''' is the first one appended since Cnotes.Add only appends. A client with no notes gets the
    ''' current time instead. Each changed client is flagged ismodif. After this runs, toSortTime no
    ''' longer maps these clients to year 9999.
    ''' </summary>
    Public Sub FindAllTime()
        Dim i As Integer
        For i = 0 To (_CStructures.Count - 1)
            Dim b As Cclient = CType(_CStructures.Item(i), Cclient)
            If b.date_debut.Year < 1900 Then
                If b.notes.Count > 0 Then
                    b.date_debut = b.notes(0).date_com
                Else
                    b.date_debut = Date.Now

                End If
                b.ismodif = True
            End If
        Next
    End Sub

    Public Sub CopyTo(array As Array, index As Integer) Implements ICollection.CopyTo

    End Sub

    ReadOnly Property IsSynchronized As Boolean Implements ICollection.IsSynchronized
        Get
            Return False
        End Get
    End Property

    ReadOnly Property SyncRoot As Object Implements ICollection.SyncRoot
        Get
            Return Nothing
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Nothing
    End Function
    Public Function trouveval(ByVal s As String) As Single
        ' Val reads only "." as the decimal point whatever the culture, hence the comma swap. Val
        ' stops at the first character it cannot read, so "12,5abc" gives 12.5.
        s = Replace(s, ",", ".")
        If s = "" Then s = "0"
        Dim a As Single = 0

        Try
            a = Val(s)
        Catch ex As Exception

        End Try
        Return a
    End Function
End Class
''' <summary>
''' One dated entry for a client: a free text, an amount kept as text, and a settled flag with its
''' own date.
''' </summary>
Public Class Cnote
    Private _ID As String


    Private _commentaire As String
    ''' <summary>
    ''' Amount as entered, possibly with currency signs or words. valuP parses it with
    ''' trouvevalPrice and Cnotes.getTotal parses it with trouvevalue.
    ''' </summary>
    Private _valu As String
    Private _date_com As Date
    Private _regle As Boolean = False
    Private _dateRegle As Date
    Sub New()
        ' Same scheme as the client ID, with "Nt" in front.
        _ID = "Nt" & System.Guid.NewGuid.ToString & Date.Now.Hour & Date.Now.Minute & Date.Now.Millisecond
    End Sub
    Public Property ID As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property
    Public Property commentaire As String
        Get
            Return _commentaire
        End Get
        Set(ByVal value As String)
            _commentaire = value
        End Set
    End Property
    Public Property regle As Boolean
        Get
            Return _regle
        End Get
        Set(ByVal value As Boolean)
            _regle = value
        End Set
    End Property
    Public Property valu As String
        Get
            Return _valu
        End Get
        Set(ByVal value As String)
            _valu = value
        End Set
    End Property
    ''' <summary>
    ''' Recomputed from the text on every read; nothing is cached.
    ''' </summary>
    Public ReadOnly Property valuP As Single
        Get
            Return trouvevalPrice(_valu)
        End Get

    End Property

    Public Property date_com As Date
        Get
            Return _date_com
        End Get
        Set(ByVal value As Date)
            _date_com = value
        End Set
    End Property
    Public Property dateRegle As Date
        Get
            Return _dateRegle
        End Get
        Set(ByVal value As Date)
            _dateRegle = value
        End Set
    End Property
    ''' <summary>
    ''' Turns free text into a number by swapping commas for dots, removing currency signs,
    ''' lowercasing, removing unit words and letters and then spaces, and passing the rest to Val.
    ''' Example: "1 200 fr" becomes "1 200 " after "fr" is removed, then "1200", giving 1200. "12,50
    ''' €" gives 12.5. Text that is empty after stripping gives 0.
    ''' </summary>
    Public Function trouvevalPrice(ByVal s As String) As Single
        s = Replace(s, ",", ".")
        s = s.Replace("€", "")
        s = s.Replace("$", "")
        s = s.Replace("£", "")
        s = s.ToLower()

        s = s.Replace("francs", "")
        s = s.Replace("fr", "")
        s = s.Replace("f", "")
        s = s.Replace("f", "")
        s = s.Replace("a", "")
        s = s.Replace("b", "")
        s = s.Replace("c", "")
        s = s.Replace("d", "")
        s = s.Replace("e", "")
        s = s.Replace("f", "")
        s = s.Replace("g", "")
        s = s.Replace("h", "")
        s = s.Replace("i", "")
        s = s.Replace("j", "")
        s = s.Replace("k", "")
        s = s.Replace("l", "")
        s = s.Replace("m", "")
        s = s.Replace("n", "")
        s = s.Replace("o", "")
        s = s.Replace("p", "")
        s = s.Replace("q", "")
        s = s.Replace("r", "")
        s = s.Replace("s", "")
        s = s.Replace("t", "")
        s = s.Replace("u", "")
        s = s.Replace("v", "")
        s = s.Replace("w", "")
        s = s.Replace("x", "")
        s = s.Replace("z", "")

        s = s.Replace(" ", "")
        If s = "" Then s = "0"
        Return Val(s)
    End Function
    Private _isnew As Boolean = False
    Property isnew As Boolean
        Get
            Return _isnew
        End Get
        Set(ByVal value As Boolean)
            _isnew = value
        End Set
    End Property
    Private _ismodif As Boolean = False
    Property ismodif As Boolean
        Get
            Return _ismodif
        End Get
        Set(ByVal value As Boolean)
            _ismodif = value
        End Set
    End Property
    Private _issuppdistant As Boolean = False
    Property issuppdistant As Boolean
        Get
            Return _issuppdistant
        End Get
        Set(ByVal value As Boolean)
            _issuppdistant = value
        End Set
    End Property

    ''' <summary>
    ''' Cnotes.Remove sets this to the owning client's ID just before it queues the removed note.
    ''' </summary>
    Private _idclient As String
    Property idclient As String
        Get
            Return _idclient
        End Get
        Set(ByVal value As String)
            _idclient = value
        End Set
    End Property


    ''' <summary>
    ''' Key of year, two-digit month, two-digit day, "_" and ID for ordering notes by date. Unlike
    ''' Cclient.toSortTime, an unset date is not moved to the end.
    ''' </summary>
    Public ReadOnly Property toSort As String
        Get
            Dim m As String = _date_com.Month

            If m.Length = 1 Then m = "0" + m
            Dim j As String = _date_com.Day


            If j.Length = 1 Then j = "0" + j

            Return _date_com.Year.ToString + m + j + "_" + _ID
        End Get
    End Property

End Class
''' <summary>
''' List of notes backed by an ArrayList. Add appends in call order with no duplicate check, unlike
''' Cclients.Add.
''' </summary>
Public Class Cnotes
    Implements System.Collections.IEnumerable

    Implements System.Collections.ICollection

    Private _CStructures As New ArrayList
    Private one_Synchro As Integer

    ReadOnly Property Count() As Integer Implements ICollection.Count
        Get
            Return Me._CStructures.Count
        End Get
    End Property
    Default ReadOnly Property Item(ByVal Key As Integer) As Cnote
        Get
            Try
                Return CType(_CStructures.Item(Key), Cnote)
            Catch ex As Exception
            End Try

            Return Nothing

        End Get
    End Property
    ''' <summary>
    ''' Acts on the first note whose ID matches, and never when ID is "false" in any letter case.
    ''' The note is stamped with IDCLIENT and queued in translate.FoP.notesSupp unless IDCLIENT is
    ''' "0", and then it is removed. Exit For avoids indexing past the shifted list.
    ''' </summary>
    Public Sub Remove(ByVal ID As String, IDCLIENT As String)
        For i = 0 To (_CStructures.Count - 1)
            Dim b As Cnote = CType(_CStructures.Item(i), Cnote)
            If b.ID = ID And ID.ToLower <> "false" Then

                b.idclient = IDCLIENT

                If Not IDCLIENT = "0" Then translate.FoP.notesSupp.Add(b)
                _CStructures.RemoveAt(i)
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Sums every note's amount after removing "€", parsed only by trouvevalue, which does a comma
    ''' swap and Val. Example: "12,5 €" becomes "12.5 " and gives 12.5. Val stops at the first
    ''' character it cannot read, so text that starts with another sign gives 0. A note whose valu
    ''' throws, for example one that is Nothing, is skipped by the inner Try and adds nothing.
    ''' </summary>
    Public Function getTotal() As Single
        Dim total As Single = 0

        Try
            For i = 0 To (_CStructures.Count - 1)
                Dim b As Cnote = CType(_CStructures.Item(i), Cnote)
                Try
                    Dim v As String = b.valu.Replace("€", "")
                    total += trouvevalue(v)
                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception

        End Try
        Return total
    End Function

    Public Function GetByID(ByVal ID As String) As Cnote
        Dim br As Cnote = Nothing
        Dim i As Integer

        For i = 0 To (_CStructures.Count - 1)
            Dim b As Cnote = CType(_CStructures.Item(i), Cnote)
            If b.ID = ID Then
                br = b
            End If
        Next
        Return br

    End Function

    ''' <summary>
    ''' Matches commentaire exactly, including case; if several notes match, the last one wins, and
    ''' none gives Nothing.
    ''' </summary>
    Public Function GetByName(ByVal ID As String) As Cnote
        Dim br As Cnote = Nothing
        Dim i As Integer

        For i = 0 To (_CStructures.Count - 1)
            Dim b As Cnote = CType(_CStructures.Item(i), Cnote)
            If b.commentaire = ID Then
                br = b
            End If
        Next
        Return br

    End Function

    Public Sub Add(ByRef Vobj As Cnote)
        _CStructures.Add(Vobj)
    End Sub

    Public Sub CopyTo(array As Array, index As Integer) Implements ICollection.CopyTo

    End Sub

    ReadOnly Property IsSynchronized As Boolean Implements ICollection.IsSynchronized
        Get
            Return False
        End Get
    End Property

    ReadOnly Property SyncRoot As Object Implements ICollection.SyncRoot
        Get
            Return Nothing
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Nothing
    End Function

    ''' <summary>
    ''' Same stripping as Cnote.trouvevalPrice, but if Val throws the result is 0 instead of an
    ''' exception reaching the caller.
    ''' </summary>
    Public Function trouveval(ByVal s As String) As Single

        s = Replace(s, ",", ".")
        s = s.Replace("€", "")
        s = s.Replace("$", "")
        s = s.Replace("£", "")
        s = s.ToLower()

        s = s.Replace("francs", "")
        s = s.Replace("fr", "")
        s = s.Replace("f", "")
        s = s.Replace("f", "")
        s = s.Replace("a", "")
        s = s.Replace("b", "")
        s = s.Replace("c", "")
        s = s.Replace("d", "")
        s = s.Replace("e", "")
        s = s.Replace("f", "")
        s = s.Replace("g", "")
        s = s.Replace("h", "")
        s = s.Replace("i", "")
        s = s.Replace("j", "")
        s = s.Replace("k", "")
        s = s.Replace("l", "")
        s = s.Replace("m", "")
        s = s.Replace("n", "")
        s = s.Replace("o", "")
        s = s.Replace("p", "")
        s = s.Replace("q", "")
        s = s.Replace("r", "")
        s = s.Replace("s", "")
        s = s.Replace("t", "")
        s = s.Replace("u", "")
        s = s.Replace("v", "")
        s = s.Replace("w", "")
        s = s.Replace("x", "")
        s = s.Replace("z", "")

        s = s.Replace(" ", "")
        If s = "" Then s = "0"
        Dim a As Single = 0
        Try
            a = Val(s)
        Catch ex As Exception

        End Try
        Return a
    End Function
    ''' <summary>
    ''' Only swaps commas for dots before Val. Any text after the number is ignored by Val rather
    ''' than stripped, and a Val exception gives 0.
    ''' </summary>
    Public Function trouvevalue(ByVal s As String) As Single
        s = Replace(s, ",", ".")


        If s = "" Then s = "0"
        Dim a As Single = 0
        Try
            a = Val(s)
        Catch ex As Exception

        End Try
        Return a
    End Function
End Class
''' <summary>
''' Standalone record holding an ID with the "Nt" prefix, a text and a language code.
''' </summary>
Public Class Cconseil

    Private _ID As String
    Private _commentaire As String
    Private _lang As String

    Sub New()
        _ID = "Nt" & System.Guid.NewGuid.ToString & Date.Now.Hour & Date.Now.Minute & Date.Now.Millisecond
    End Sub
    Public Property ID As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property
    Public Property commentaire As String
        Get
            Return _commentaire
        End Get
        Set(ByVal value As String)
            _commentaire = value
        End Set
    End Property
    Public Property lang As String
        Get
            Return _lang
        End Get
        Set(ByVal value As String)
            _lang = value
        End Set
    End Property



End Class
