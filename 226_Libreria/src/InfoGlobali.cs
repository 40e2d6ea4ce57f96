using Libreria.DataContext;
using Libreria.Model;
using Microsoft.Data.SqlClient;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Libreria
{
    /// <summary>
    /// Stato globale del programma: server, istanza SQL, database, azienda, utente, periodo e dati
    /// di licenza. Main lo imposta all'avvio (registro, file server.zenrelor, login) e le parti lo
    /// leggono. I campi di licenza restano dati: nessun valore predefinito li rende validi.
    /// </summary>
    public static class InfoGlobali
    {
        #region Enumeratori

        /// <summary>Livelli di visibilità dell'utente, confrontati con LivelloVisibilita (un int).</summary>
        public static class LivelliVisibilita
        {
            public const int Amministratori = 9;
        }

        /// <summary>Livello di autorizzazione confrontato con ModuloUtente (10 è l'amministratore).</summary>
        public enum Autorizzazione
        {
            Master = 10
        }

        /// <summary>Tipo delle righe SR41 delle autorizzazioni CIG.</summary>
        public enum TipoCombo
        {
            AnfTabDatiSr41 = 4
        }

        /// <summary>Tipo dei codici presenza (presenzecodici.Tipo): 6 è la CIG.</summary>
        public enum TipoPresenze
        {
            CIGOrarie = 6
        }

        /// <summary>Tipo degli enti delle aziende (aziendeenti.TipoEnte).</summary>
        public enum TipoeEnte
        {
            INPS = 1215
        }

        #endregion

        #region Ambiente

        /// <summary>Titolo delle finestre di messaggio.</summary>
        public static string TitoloMessaggio { get; set; } = "ZENRELOR";
        /// <summary>Codice fiscale della software house scritto nei file telematici.</summary>
        public static string CodiceFiscaleZENRELOR { get; set; } = "01234567890";
        public static string NomeServer { get; set; }
        public static string IndirizzoIpServer { get; set; }
        /// <summary>Indirizzo usato per le connessioni: l'IP se c'è, altrimenti il nome del server.</summary>
        public static string IndirizzoServer { get; set; }
        public static string NomeIstanzaSQL { get; set; }
        public static string NomeIstanzaSQLAmbiente { get; set; }
        public static string NomeCartellaCondivisa { get; set; }
        public static string NomeTerminale { get; set; } = Environment.MachineName;
        public static bool ModalitaDebug { get; set; }
        public static bool ModalitaServerDemo { get; set; }
        public static bool RichiamoManuale { get; set; }
        public static bool Ripartenza { get; set; }
        /// <summary>Cartella del framework sotto bin\debug delle parti in modalità debug.</summary>
        public static string Framework { get; set; } = "net10.0-windows\\";
        /// <summary>Percorso, dalla cartella dell'eseguibile, dei sorgenti in modalità debug.</summary>
        public static string PathDebug { get; set; } = "\\..\\..\\..\\..\\";
        public static string PathRelease { get; set; }
        public static string PathDownload { get; set; } = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads");
        public static string PercorsoCopie { get; set; }
        public static string IndirizzoFtp { get; set; }
        public static string IndirizzoHttp { get; set; }
        public static string UserFtp { get; set; }
        public static string PasswordFtp { get; set; }
        public static string SecretEIFE { get; set; }
        public static string VersioneUniemens { get; set; }
        public static string NomeSkin { get; set; }
        public static Window MainWindow { get; set; }
        public static Window MW { get; set; }

        #endregion

        #region Licenza

        public static string LicenzaUso { get; set; }
        public static string LicenzaDimostrativa { get; set; }
        public static string IntestazioneLicenza { get; set; }
        public static string NomeCliente { get; set; }
        public static string TipoDemo { get; set; }
        public static string ReleaseProgramma { get; set; }
        public static bool swPasswordObbligatoria { get; set; }
        public static bool swLogAccessi { get; set; }
        public static bool swCloud { get; set; }
        public static bool? AbilitazioneUpdate { get; set; }
        public static bool swPubblicazioneAggiornamento { get; set; }

        #endregion

        #region Utente e avvio

        public static string CodiceUtente { get; set; }
        public static string DescrizioneUtente { get; set; }
        public static short ProfiloUtente { get; set; }
        public static int? TecnicoUtente { get; set; }
        public static short ModuloUtente { get; set; }
        public static int LivelloVisibilita { get; set; }
        public static string TipoRicercaAnagrafica { get; set; }
        public static string UtentePartenza { get; set; }
        public static string UtenteRiavvio { get; set; }
        public static string ProgrammaPartenza { get; set; }
        public static string ProgrammaRiavvio { get; set; }
        public static string ModuloAvvio { get; set; }
        public static string InfoModulo { get; set; }
        public static byte? NumeroCassa { get; set; }
        public static int? IdDepositoPredefinito { get; set; }
        public static DateTime? DataOraUltimoMemorandum { get; set; }
        public static bool swCambioGruppo { get; set; }

        #endregion

        #region Dati correnti

        public static string DatabaseCorrente { get; set; }
        public static string GruppoCorrente { get; set; }
        public static short? IdAziendaCorrente { get; set; }
        public static string AziendaCorrente { get; set; }
        public static int? IdAttivitaCorrente { get; set; }
        public static int? IdStrutturaRicettivaCorrente { get; set; }
        public static int AnnoCorrente { get; set; }
        public static int MeseCorrente { get; set; }
        public static int IdCedoliniTipi { get; set; }
        public static bool? swMagModificaDocContabilizzato { get; set; }
        public static bool? swMagVenditaSottocosto { get; set; }

        #endregion

        #region Stringhe di connessione

        /// <summary>
        /// Builds the connection string to one database of the suite: the server address and SQL
        /// instance set at start, the catalogue ZENRELOR_ followed by the name, the zenrelor login.
        /// </summary>
        private static string StringaConnessione(string database, string istanza)
        {
            SqlConnectionStringBuilder builder = new SqlConnectionStringBuilder
            {
                DataSource = (string.IsNullOrEmpty(IndirizzoServer) ? NomeServer : IndirizzoServer) + (string.IsNullOrEmpty(istanza) ? string.Empty : "\\" + istanza),
                InitialCatalog = "ZENRELOR_" + database,
                UserID = "zenrelor",
                Password = PasswordDB ?? string.Empty,
                IntegratedSecurity = false,
                TrustServerCertificate = true,
                MultipleActiveResultSets = true
            };
            return builder.ConnectionString;
        }

        /// <summary>
        /// The password of the zenrelor SQL login, read from the registry key of the program
        /// (value "PasswordDB", current user first, then local machine).
        /// </summary>
        private static string PasswordDB
        {
            get
            {
                if (passworddb == null)
                {
                    try
                    {
                        object valore = Regedit.LeggiChiave(Regedit.TipoRegistro.CurrentUser, Regedit.ChiaveRegistro(), "PasswordDB")
                                        ?? Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, Regedit.ChiaveRegistro(), "PasswordDB");
                        passworddb = valore?.ToString() ?? string.Empty;
                    }
                    catch (Exception)
                    {
                        passworddb = string.Empty;
                    }
                }
                return passworddb;
            }
        }
        private static string passworddb;

        /// <summary>Database corrente (ZENRELOR_ + DatabaseCorrente).</summary>
        public static string StringaConnessioneDB() => StringaConnessione(DatabaseCorrente, NomeIstanzaSQL);

        /// <summary>Database indicato, sulla stessa istanza.</summary>
        public static string StringaConnessioneDB(string database) => StringaConnessione(database, NomeIstanzaSQL);

        public static string StringaConnessioneSystem() => StringaConnessione("System", NomeIstanzaSQL);

        /// <summary>Database di sistema dell'ambiente di debug.</summary>
        public static string StringaConnessioneSystemDebug() => StringaConnessione("System", NomeIstanzaSQLAmbiente);

        public static string StringaConnessioneFiles() => StringaConnessione("Files", NomeIstanzaSQL);

        public static string StringaConnessioneFilesDebug() => StringaConnessione("Files", NomeIstanzaSQLAmbiente);

        public static string StringaConnessioneBRARIREL() => StringaConnessione("BRARIREL", NomeIstanzaSQL);

        public static string StringaConnessioneCreaTabelle() => StringaConnessione("CreaTabelle", NomeIstanzaSQL);

        #endregion

        #region Date e periodi

        private static readonly string[] nomimesi = { "Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre" };
        private static readonly string[] nomigiorni = { "Domenica", "Lunedì", "Martedì", "Mercoledì", "Giovedì", "Venerdì", "Sabato" };

        /// <summary>Nome del mese (1-12), con l'iniziale maiuscola; stringa vuota fuori intervallo.</summary>
        public static string DescrizioneMese(int mese)
        {
            return mese < 1 || mese > 12 ? string.Empty : nomimesi[mese - 1];
        }

        /// <summary>Nome del mese seguito dall'anno, per esempio "Marzo 2024".</summary>
        public static string DescrizioneMese(int mese, int anno)
        {
            return (DescrizioneMese(mese) + " " + anno.ToString()).Trim();
        }

        /// <summary>Nome del giorno della settimana, con l'iniziale maiuscola; abbreviato alle prime tre lettere.</summary>
        public static string GiornoSettimana(DateTime data, bool abbreviato = false)
        {
            string nome = GiornoSettimana((int)data.DayOfWeek);
            return abbreviato ? nome.Substring(0, 3) : nome;
        }

        /// <summary>Nome del giorno, numerato come DayOfWeek: 0 domenica, 1 lunedì ... 6 sabato.</summary>
        public static string GiornoSettimana(int giorno)
        {
            return giorno < 0 || giorno > 6 ? string.Empty : nomigiorni[giorno];
        }

        /// <summary>Primo e ultimo giorno del mese indicato.</summary>
        public static void DateMese(int mese, int anno, out DateTime datainizio, out DateTime datafine)
        {
            datainizio = new DateTime(anno, mese, 1);
            datafine = datainizio.AddMonths(1).AddDays(-1);
        }

        /// <summary>
        /// Mese e anno del periodo di lavoro globale (MeseCorrente, AnnoCorrente). Se il periodo
        /// non è impostato e swoggi è vero, si prende il mese e l'anno della data odierna.
        /// </summary>
        public static void MeseAnnoCorrente(out int mese, out int anno, bool swoggi)
        {
            mese = MeseCorrente;
            anno = AnnoCorrente;
            if (swoggi && (mese < 1 || mese > 12 || anno < 1))
            {
                mese = DateTime.Today.Month;
                anno = DateTime.Today.Year;
            }
        }

        #endregion

        #region Utente, licenza, pagine

        /// <summary>Amministratore: livello di visibilità degli amministratori.</summary>
        public static bool IsAmministratore()
        {
            return LivelloVisibilita == LivelliVisibilita.Amministratori;
        }

        /// <summary>
        /// Licenza legata al gruppo (database) corrente nell'ambiente di debug, dalla tabella
        /// gruppidebug. Senza riga per il gruppo resta la licenza attuale.
        /// </summary>
        public static string LicenzaUsoDatabase()
        {
            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                gruppidebug gruppo = db.gruppidebug.FirstOrDefault(x => x.NomeGruppo == DatabaseCorrente);
                return gruppo == null ? LicenzaUso : gruppo.LicenzaUso.ToString();
            }
        }

        /// <summary>Registra (o aggiorna) la licenza del gruppo indicato nella tabella gruppidebug.</summary>
        public static void AggiornaGruppoDebug(string nomegruppo, string licenzauso)
        {
            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                gruppidebug gruppo = db.gruppidebug.FirstOrDefault(x => x.NomeGruppo == nomegruppo);
                if (gruppo == null)
                {
                    gruppo = new gruppidebug { NomeGruppo = nomegruppo };
                    db.gruppidebug.Add(gruppo);
                }
                gruppo.LicenzaUso = Convert.ToInt32(licenzauso);
                GestioneDB.Salvadati(db);
            }
        }

        /// <summary>Mostra un errore: il messaggio e, se richiesto, il testo dell'eccezione e di quella interna.</summary>
        public static void MboxErrore(string messaggio, Exception ex, bool swdettaglio)
        {
            string testo = messaggio ?? string.Empty;
            if (swdettaglio && ex != null)
            {
                testo += Environment.NewLine + ex.Message;
                if (ex.InnerException != null)
                    testo += Environment.NewLine + ex.InnerException.Message;
            }
            MessageBox.Show(testo, TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
        }

        /// <summary>
        /// Chiude la scheda della finestra principale che porta il nome della parte, come fa il
        /// suo pulsante di chiusura (evento CloseTab della scheda).
        /// </summary>
        public static void ChiudiPagina(string nomepagina)
        {
            TabItem scheda = CercaScheda(x => x.Name == nomepagina);
            if (scheda == null) return;
            RoutedEvent chiusura = EventManager.GetRoutedEventsForOwner(scheda.GetType())?.FirstOrDefault(x => x.Name == "CloseTab");
            if (chiusura != null)
                scheda.RaiseEvent(new RoutedEventArgs(chiusura, scheda));
            else if (scheda.Parent is TabControl tabcontrol)
            {
                ZenrelorDispose(scheda);
                tabcontrol.Items.Remove(scheda);
            }
        }

        /// <summary>Abilita o disabilita il pulsante di chiusura (PART_Close) della scheda selezionata.</summary>
        public static void ChiudiPaginaAbilitaDisabilita(bool abilita)
        {
            TabItem scheda = CercaScheda(x => x.IsSelected);
            if (scheda?.Template?.FindName("PART_Close", scheda) is UIElement pulsante)
                pulsante.IsEnabled = abilita;
        }

        /// <summary>Libera la pagina ospitata nella scheda che si sta chiudendo.</summary>
        public static void ZenrelorDispose(TabItem scheda)
        {
            if (scheda?.Content is Frame frame)
            {
                while (frame.CanGoBack)
                    frame.RemoveBackEntry();
                if (frame.Content is FrameworkElement pagina)
                    pagina.DataContext = null;
                frame.Content = null;
            }
            if (scheda != null)
                scheda.Content = null;
        }

        private static TabItem CercaScheda(Func<TabItem, bool> condizione)
        {
            Window finestra = MainWindow ?? MW ?? Application.Current?.MainWindow;
            return finestra == null ? null : CercaScheda(finestra, condizione);
        }

        private static TabItem CercaScheda(DependencyObject padre, Func<TabItem, bool> condizione)
        {
            foreach (object figlio in LogicalTreeHelper.GetChildren(padre))
            {
                if (figlio is TabItem scheda && condizione(scheda))
                    return scheda;
                if (figlio is DependencyObject d && !(figlio is Frame))
                {
                    TabItem trovata = CercaScheda(d, condizione);
                    if (trovata != null) return trovata;
                }
            }
            return null;
        }

        #endregion
    }
}
