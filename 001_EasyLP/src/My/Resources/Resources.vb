Namespace My.Resources

    ''' <summary>
    '''   Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        ''' <summary>
        ''' This module holds no texts or images itself. Every property below forwards to this one
        ''' manager, which is created on first use and then kept for the life of the process.
        ''' </summary>
        Private resourceMan As Global.System.Resources.ResourceManager

        ''' <summary>
        ''' Nothing here means each lookup uses the calling thread's CurrentUICulture at the moment
        ''' of the call. Any other value fixes every lookup in this module to that culture, whatever
        ''' the thread's own setting.
        ''' </summary>
        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''   Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                ' The manager is built the first time any property is read. A wrong base name or a
                ' missing embedded resource therefore shows up only at that first lookup, not when
                ' the program starts.
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    ' "EasyLP.Resources" must equal the root namespace plus the resx file name as
                    ' embedded in this assembly. If they differ, the first GetString or GetObject
                    ' throws MissingManifestResourceException. Satellite assemblies for other
                    ' cultures are located relative to the assembly that contains this module.
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("EasyLP.Resources", GetType(Resources).Assembly)
                    ' Two threads reaching this point together can each build a manager. The last
                    ' assignment is kept, and both callers still get a working instance, because
                    ' the manager only reads resources.
                    resourceMan = temp
                End If
                ' Later calls return this same instance, so the resource sets it has already
                ' loaded for each culture are reused instead of read again.
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''   Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''   ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                ' Returns only the value assigned through this property. When none was set, it
                ' returns Nothing, not the thread's current UI culture.
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                ' The field is shared by the whole module, so a new value changes the language of
                ' every later lookup on every thread. Texts and images already read into controls
                ' keep their old language until they are read again.
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property Aggiornamento() As String
            Get
                ' The key literal must match the resx entry name exactly, including case.
                ' GetString returns Nothing when neither the requested culture nor any fallback
                ' culture holds the key. It throws InvalidOperationException when the entry exists
                ' but is not a string. Callers that format or concatenate the result must allow
                ' for Nothing.
                Return ResourceManager.GetString("Aggiornamento", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property annulla_trasp() As System.Drawing.Bitmap
            Get
                ' Culture fallback works as it does for strings. The parent cultures are tried,
                ' then the neutral resources, and Nothing comes back only when none of them has
                ' "annulla_trasp".
                Dim obj As Object = ResourceManager.GetObject("annulla_trasp", resourceCulture)
                ' CType of Nothing gives Nothing, so a missing image reaches the caller as an
                ' empty reference. An entry of some other type throws InvalidCastException here.
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property annulla_trasp1() As System.Drawing.Bitmap
            Get
                ' "annulla_trasp1" is a separate entry from "annulla_trasp". Renaming or deleting
                ' one in the resource file does not affect the other.
                Dim obj As Object = ResourceManager.GetObject("annulla_trasp1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property apri_conf_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("apri_conf_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property apri_conf_trasp_k() As System.Drawing.Bitmap
            Get
                ' The key carries a "_k" suffix. The resource file must contain an entry with
                ' exactly this name, or the property returns Nothing.
                Dim obj As Object = ResourceManager.GetObject("apri_conf_trasp_k", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property apri_conf_trasp1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("apri_conf_trasp1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property apri_da_file() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("apri_da_file", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property apri_da_file_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("apri_da_file_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property apri_da_s311() As System.Drawing.Bitmap
            Get
                ' The key "apri_da_s311" is used as written. A property name and its key must stay
                ' identical, because nothing else links them.
                Dim obj As Object = ResourceManager.GetObject("apri_da_s311", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property Attenzione() As String
            Get
                ' A caption text. It is looked up on every read, so a change to Culture takes
                ' effect the next time a caller reads it.
                Return ResourceManager.GetString("Attenzione", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property avanti3_trasp_ok() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("avanti3_trasp_ok", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property avvertimentoRestart() As String
            Get
                ' Like every string here, the text can differ per culture. Callers must not
                ' compare it with a fixed literal to decide program flow.
                Return ResourceManager.GetString("avvertimentoRestart", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property avvertimentoSWk120RTD() As String
            Get
                ' The key contains the mixed-case segment "SWk120RTD". Case-sensitive matching
                ' means "swk120rtd" would not find it.
                Return ResourceManager.GetString("avvertimentoSWk120RTD", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property ccRTD() As String
            Get
                Return ResourceManager.GetString("ccRTD", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property checkVersione() As String
            Get
                Return ResourceManager.GetString("checkVersione", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property cjcAttivo() As String
            Get
                ' This text and cjcNonAttivo are separate entries. Each culture needs both, or one
                ' of them falls back to the neutral text.
                Return ResourceManager.GetString("cjcAttivo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property cjcNonAttivo() As String
            Get
                Return ResourceManager.GetString("cjcNonAttivo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property collegamento_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("collegamento_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property collegamento_trasp_k_ok() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("collegamento_trasp_k_ok", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Connessione_LP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Connessione_LP", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property ConnessoK120() As String
            Get
                ' The four ConnessoXxxx keys differ only in their suffix. A wrong suffix in a
                ' caller silently shows the text meant for another module type.
                Return ResourceManager.GetString("ConnessoK120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property ConnessoK121() As String
            Get
                Return ResourceManager.GetString("ConnessoK121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property ConnessoT120() As String
            Get
                Return ResourceManager.GetString("ConnessoT120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property ConnessoT121() As String
            Get
                Return ResourceManager.GetString("ConnessoT121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property correzioneRTD() As String
            Get
                Return ResourceManager.GetString("correzioneRTD", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property correzioneTC() As String
            Get
                Return ResourceManager.GetString("correzioneTC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property delPuntiSegmentiOut() As String
            Get
                Return ResourceManager.GetString("delPuntiSegmentiOut", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property ErrLoadFile() As String
            Get
                ' ErrLoadFile, ErrLoadFileDef and ErrLoadFileNotValid are three independent
                ' entries. Changing one text leaves the others untouched.
                Return ResourceManager.GetString("ErrLoadFile", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property ErrLoadFileDef() As String
            Get
                Return ResourceManager.GetString("ErrLoadFileDef", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property ErrLoadFileNotValid() As String
            Get
                Return ResourceManager.GetString("ErrLoadFileNotValid", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property Errore() As String
            Get
                Return ResourceManager.GetString("Errore", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property ErroreIni() As String
            Get
                ' If a caller builds a message with String.Format, the placeholders in this text
                ' must match the arguments passed. A mismatch throws FormatException at that call,
                ' not here.
                Return ResourceManager.GetString("ErroreIni", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property errPoly() As String
            Get
                Return ResourceManager.GetString("errPoly", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property errPolyCJC() As String
            Get
                Return ResourceManager.GetString("errPolyCJC", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property errReadRRtd() As String
            Get
                Return ResourceManager.GetString("errReadRRtd", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property ErrSaveFile() As String
            Get
                Return ResourceManager.GetString("ErrSaveFile", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property errScala() As String
            Get
                Return ResourceManager.GetString("errScala", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property errSegmento() As String
            Get
                Return ResourceManager.GetString("errSegmento", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property FinePrg() As String
            Get
                Return ResourceManager.GetString("FinePrg", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property help() As System.Drawing.Bitmap
            Get
                ' "help" and "help_trasp" are different images under different keys.
                Dim obj As Object = ResourceManager.GetObject("help", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property help_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("help_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property HelpFile() As String
            Get
                ' The value is a help file name held as text. It is resolved per culture, so each
                ' language can name its own file, and a culture without the entry uses the
                ' fallback's name.
                Return ResourceManager.GetString("HelpFile", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property HelpFileK120RTD() As String
            Get
                ' Another help file name, stored under its own key. A file name missing for a
                ' culture falls back in the same way as any other text.
                Return ResourceManager.GetString("HelpFileK120RTD", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property HelpFileT120() As String
            Get
                Return ResourceManager.GetString("HelpFileT120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property HelpFileT121() As String
            Get
                Return ResourceManager.GetString("HelpFileT121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property home() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("home", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icona_big_easylp() As System.Drawing.Bitmap
            Get
                ' Each read of an image property performs a fresh GetObject call. A caller that
                ' needs the same image repeatedly can keep its own reference rather than read the
                ' property in a loop.
                Dim obj As Object = ResourceManager.GetObject("icona_big_easylp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property indietro3_trasp_ok() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("indietro3_trasp_ok", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property invia_a_k_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("invia_a_k_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property invia_a_k_trasp1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("invia_a_k_trasp1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property invia_a_s311() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("invia_a_s311", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property invia_a_s311_multipli() As System.Drawing.Bitmap
            Get
                ' The key contains "_multipli". It must exist under exactly this name in the
                ' resource file.
                Dim obj As Object = ResourceManager.GetObject("invia_a_s311_multipli", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property invia_a_s3111() As System.Drawing.Bitmap
            Get
                ' "invia_a_s3111" and "invia_a_s31111" differ by one character. A caller that
                ' picks the wrong property gets the other image without any error.
                Dim obj As Object = ResourceManager.GetObject("invia_a_s3111", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property invia_a_s31111() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("invia_a_s31111", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property invia_a_testina_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("invia_a_testina_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property invia_a_testina_trasp1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("invia_a_testina_trasp1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property invia_a_testina_trasp2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("invia_a_testina_trasp2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property k120rtd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("k120rtd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property loadCfgErr() As String
            Get
                Return ResourceManager.GetString("loadCfgErr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property loadCfgOk() As String
            Get
                Return ResourceManager.GetString("loadCfgOk", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LogoReport() As System.Drawing.Bitmap
            Get
                ' The image used as the report logo. It is looked up with the same culture as the
                ' texts, so a culture-specific logo is possible.
                Dim obj As Object = ResourceManager.GetObject("LogoReport", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property Messaggio() As String
            Get
                Return ResourceManager.GetString("Messaggio", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property modifica() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("modifica", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property modifica_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("modifica_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property new_conf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("new_conf", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property new_conf_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("new_conf_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property nfili2() As String
            Get
                ' nfili2, nfili3 and nfili4 are separate texts, one per key.
                Return ResourceManager.GetString("nfili2", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property nfili3() As String
            Get
                Return ResourceManager.GetString("nfili3", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property nfili4() As String
            Get
                Return ResourceManager.GetString("nfili4", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property NonConnessoK120() As String
            Get
                Return ResourceManager.GetString("NonConnessoK120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property NonConnessoK121() As String
            Get
                Return ResourceManager.GetString("NonConnessoK121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property NonConnessoT120() As String
            Get
                Return ResourceManager.GetString("NonConnessoT120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property NonConnessoT121() As String
            Get
                Return ResourceManager.GetString("NonConnessoT121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property NonTrovato() As String
            Get
                Return ResourceManager.GetString("NonTrovato", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property NonTrovatoT121() As String
            Get
                Return ResourceManager.GetString("NonTrovatoT121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property noTAG() As String
            Get
                ' Returns Nothing if the entry is missing everywhere. Code that shows the value
                ' must handle that case.
                Return ResourceManager.GetString("noTAG", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property nuovaVersione() As String
            Get
                Return ResourceManager.GetString("nuovaVersione", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property offline() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("offline", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property offline_trasp_K_T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("offline_trasp_K_T", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property offline_trasp_testina() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("offline_trasp_testina", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ok_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ok_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ok_trasp1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ok_trasp1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property outputAUT() As String
            Get
                Return ResourceManager.GetString("outputAUT", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property outputMAN() As String
            Get
                Return ResourceManager.GetString("outputMAN", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property print() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("print", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property prova_conf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("prova_conf", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property prova_conf_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("prova_conf_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rcvErr() As String
            Get
                ' rcvErr, rcvErrK120, rcvErrK121 and rcvErrT120 are four distinct keys. There is
                ' no rcvErrT121 key in this module, so callers cannot look one up here.
                Return ResourceManager.GetString("rcvErr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rcvErrK120() As String
            Get
                Return ResourceManager.GetString("rcvErrK120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rcvErrK121() As String
            Get
                Return ResourceManager.GetString("rcvErrK121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rcvErrT120() As String
            Get
                Return ResourceManager.GetString("rcvErrT120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rcvOk() As String
            Get
                ' The rcvOk group also has no T121 variant in this module.
                Return ResourceManager.GetString("rcvOk", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rcvOkK120() As String
            Get
                Return ResourceManager.GetString("rcvOkK120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rcvOkK121() As String
            Get
                Return ResourceManager.GetString("rcvOkK121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rcvOkT120() As String
            Get
                Return ResourceManager.GetString("rcvOkT120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property report_pdf_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("report_pdf_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property report_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("report_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property report_trasp1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("report_trasp1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ricerca() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ricerca", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ricerca_auto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ricerca_auto", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ricerca_auto_trasp_ok() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ricerca_auto_trasp_ok", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpCompensazione() As String
            Get
                Return ResourceManager.GetString("rpCompensazione", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpData() As String
            Get
                ' A report label. It is read at report build time, so the report uses the culture
                ' that is current when it is built.
                Return ResourceManager.GetString("rpData", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpFiltroHz() As String
            Get
                Return ResourceManager.GetString("rpFiltroHz", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpFineScala() As String
            Get
                Return ResourceManager.GetString("rpFineScala", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpInfoFWSN() As String
            Get
                Return ResourceManager.GetString("rpInfoFWSN", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpInfoSezione() As String
            Get
                Return ResourceManager.GetString("rpInfoSezione", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpInfoTag() As String
            Get
                Return ResourceManager.GetString("rpInfoTag", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpInfoTipoModulo() As String
            Get
                Return ResourceManager.GetString("rpInfoTipoModulo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpInfoTipoModuloK120() As String
            Get
                ' The rpInfoTipoModulo group has one general key and four suffixed keys. Each is
                ' looked up independently.
                Return ResourceManager.GetString("rpInfoTipoModuloK120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpInfoTipoModuloK121() As String
            Get
                Return ResourceManager.GetString("rpInfoTipoModuloK121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpInfoTipoModuloT120() As String
            Get
                Return ResourceManager.GetString("rpInfoTipoModuloT120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpInfoTipoModuloT121() As String
            Get
                Return ResourceManager.GetString("rpInfoTipoModuloT121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpInizioScala() As String
            Get
                Return ResourceManager.GetString("rpInizioScala", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpInputSensore() As String
            Get
                Return ResourceManager.GetString("rpInputSensore", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpInputSezione() As String
            Get
                Return ResourceManager.GetString("rpInputSezione", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpNfili() As String
            Get
                Return ResourceManager.GetString("rpNfili", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpOffset() As String
            Get
                Return ResourceManager.GetString("rpOffset", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpOutputErrore() As String
            Get
                Return ResourceManager.GetString("rpOutputErrore", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpOutputFiltro() As String
            Get
                Return ResourceManager.GetString("rpOutputFiltro", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpOutputFuoriScala() As String
            Get
                Return ResourceManager.GetString("rpOutputFuoriScala", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpOutputMode() As String
            Get
                Return ResourceManager.GetString("rpOutputMode", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpOutputSezione() As String
            Get
                Return ResourceManager.GetString("rpOutputSezione", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpTestSensoreAperto() As String
            Get
                Return ResourceManager.GetString("rpTestSensoreAperto", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpTitoloK120() As String
            Get
                ' The report title differs per module type through its key suffix. Choosing the
                ' key is left to the caller.
                Return ResourceManager.GetString("rpTitoloK120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpTitoloK121() As String
            Get
                Return ResourceManager.GetString("rpTitoloK121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpTitoloT120() As String
            Get
                Return ResourceManager.GetString("rpTitoloT120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property rpTitoloT121() As String
            Get
                Return ResourceManager.GetString("rpTitoloT121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property salva_su_file() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("salva_su_file", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property salva_su_file_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("salva_su_file_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property SelLoadFile() As String
            Get
                ' A file-dialog prompt. SelLoadFile, SelLoadFileLogo, SelPDFSaveFile and
                ' SelSaveFile are separate entries.
                Return ResourceManager.GetString("SelLoadFile", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property SelLoadFileLogo() As String
            Get
                Return ResourceManager.GetString("SelLoadFileLogo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property SelPDFSaveFile() As String
            Get
                Return ResourceManager.GetString("SelPDFSaveFile", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property SelSaveFile() As String
            Get
                Return ResourceManager.GetString("SelSaveFile", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property sendErr() As String
            Get
                ' The sendErr group has general, per-type and "File" variants. Only the keys
                ' listed here exist in this module.
                Return ResourceManager.GetString("sendErr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property sendErrFileK121() As String
            Get
                Return ResourceManager.GetString("sendErrFileK121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property sendErrFileT121() As String
            Get
                Return ResourceManager.GetString("sendErrFileT121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property sendErrK120() As String
            Get
                Return ResourceManager.GetString("sendErrK120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property sendErrK121() As String
            Get
                Return ResourceManager.GetString("sendErrK121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property sendErrT120() As String
            Get
                Return ResourceManager.GetString("sendErrT120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property sendOk() As String
            Get
                ' The sendOk group, like rcvOk, has no T121 variant.
                Return ResourceManager.GetString("sendOk", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property sendOkK120() As String
            Get
                Return ResourceManager.GetString("sendOkK120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property sendOkK121() As String
            Get
                Return ResourceManager.GetString("sendOkK121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property sendOkT120() As String
            Get
                Return ResourceManager.GetString("sendOkT120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Sfondo_Easy_New2() As System.Drawing.Bitmap
            Get
                ' A background image. It is fetched by its exact key "Sfondo_Easy_New2", with an
                ' upper-case S.
                Dim obj As Object = ResourceManager.GetObject("Sfondo_Easy_New2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property sfondo_new_dratefen() As System.Drawing.Bitmap
            Get
                ' "sfondo_new_dratefen" and "sfondo_dratefen" are distinct keys for distinct images.
                Dim obj As Object = ResourceManager.GetObject("sfondo_new_dratefen", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property sfondo_pulsanti() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sfondo_pulsanti", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property sfondo_dratefen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sfondo_dratefen", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property StConnessoK120() As String
            Get
                ' The status-bar texts use the "St" prefix and are separate from the ConnessoXxxx
                ' texts. Changing one group does not change the other.
                Return ResourceManager.GetString("StConnessoK120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property StConnessoK121() As String
            Get
                Return ResourceManager.GetString("StConnessoK121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property StConnessoT120() As String
            Get
                Return ResourceManager.GetString("StConnessoT120", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property StConnessoT121() As String
            Get
                Return ResourceManager.GetString("StConnessoT121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property StNonConnesso() As String
            Get
                Return ResourceManager.GetString("StNonConnesso", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property StOffline() As String
            Get
                Return ResourceManager.GetString("StOffline", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property stop_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stop_trasp", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SWoff() As System.Drawing.Bitmap
            Get
                ' SWoff and SWon are two images under separate keys. A missing entry in either
                ' returns Nothing rather than the other image.
                Dim obj As Object = ResourceManager.GetObject("SWoff", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SWon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SWon", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property t120() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("t120", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property t121() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("t121", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property torna_menu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("torna_menu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property total() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("total", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property TrovatoT121() As String
            Get
                ' A status text read from its own key. It returns Nothing when no culture holds
                ' the entry.
                Return ResourceManager.GetString("TrovatoT121", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''   Cerca una stringa localizzata.
        '''</summary>
        Friend ReadOnly Property versioneAggiornata() As String
            Get
                Return ResourceManager.GetString("versioneAggiornata", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
