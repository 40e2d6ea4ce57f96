/*
 * View model behind the export page: it holds the selected consultant, that consultant's companies
 * and the working month and year, and turns commands into JSON requests sent through
 * sendtoelvetra. Each reply is read as a RispostaApp whose esito is "KO" on failure. Selecting
 * ProfessionistaCorrente reloads ListaAziende from the provider, and the DaEsportare flags on
 * those companies decide which ones EsportaDati, ImportaDati and SincronizzaWeb process and
 * whether their commands are enabled. Portal calls block until each reply arrives, and imported
 * data and email changes are written back through the provider.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Net.Mail;
using System.Security.Cryptography;
using System.Text;
using System.Windows;
using System.Windows.Input;
using Controlli.Command;
using EsportaWeb.DataAccess;
using EsportaWeb.Model;
using Libreria;
using Main;
using Newtonsoft.Json;

namespace EsportaWeb.VVModel
{
    public class EsportaWebVVM : ZENRELORModel
    {
        #region proprietà

        public List<DatiDownload> DatiDownloads { get; set; }
        private string vecchiaemail;

        public string VecchiaEmail
        {
            get => vecchiaemail;
            set
            {
                vecchiaemail = value;
                OnPropertyChanged("VecchiaEmail");
            }
        }

        private string nuovaemail;

        public string NuovaEmail
        {
            get => nuovaemail;
            set
            {
                nuovaemail = value;
                OnPropertyChanged("NuovaEmail");
            }
        }

        private Azienda aziendacambioemail;

        public Azienda AziendaCambioEmail
        {
            get => aziendacambioemail;
            set
            {
                aziendacambioemail = value;
                // The reference comparison with oldaziendaemail means that reassigning the same
                // company does not reload the employees. A different company replaces
                // DipendentiEmail with that company's employees from the provider.
                if (aziendacambioemail != oldaziendaemail)
                {
                    oldaziendaemail = aziendacambioemail;
                    DipendentiEmail = provider.GetDipendentiAzienda(aziendacambioemail.Id);
                }

                OnPropertyChanged("AziendaCambioEmail");
            }
        }

        private List<Professionista> dipendentiemail;

        public List<Professionista> DipendentiEmail
        {
            get => dipendentiemail;
            set
            {
                dipendentiemail = value;
                OnPropertyChanged("DipendentiEmail");
            }
        }

        private Professionista dipendenteemail;

        public Professionista DipendenteEmail
        {
            get => dipendenteemail;
            set
            {
                dipendenteemail = value;
                // Only a newly selected employee overwrites VecchiaEmail with the stored email, so
                // text typed over it survives a repeated assignment of the same employee.
                if (dipendenteemail != olddipendenteemail)
                {
                    olddipendenteemail = dipendenteemail;
                    VecchiaEmail = olddipendenteemail.Email;
                }

				OnPropertyChanged("DipendenteEmail");
            }
        }

        /// <summary>
        /// Read by AbilitaEsportaCommand; while it is true, every command that uses that test is
        /// disabled.
        /// </summary>
        private bool runningthread = false;
        private bool swnosovrascrivi;

        /// <summary>
        /// Passed as the second argument of provider.AggiornaDati during import; the constructor
        /// starts it at true.
        /// </summary>
        public bool swNoSovrascrivi
        {
            get => swnosovrascrivi;
            set
            {
                swnosovrascrivi = value;
                OnPropertyChanged("swNoSovrascrivi");
            }
        }

        private string infoexport;

        public string InfoExport
        {
            get => infoexport;
            set
            {
                infoexport = value;
                OnPropertyChanged("InfoExport");
            }
        }

        private ObservableCollection<Azienda> listaaziende;

        public ObservableCollection<Azienda> ListaAziende
        {
            get => listaaziende;
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        private List<Professionista> listaprofessionisti;

        public List<Professionista> ListaProfessionisti
        {
            get => listaprofessionisti;
            set
            {
                listaprofessionisti = value;
                OnPropertyChanged("ListaProfessionisti");
            }
        }

        private Professionista professionistacorrente;

        public Professionista ProfessionistaCorrente
        {
            get => professionistacorrente;
            set
            {
                professionistacorrente = value;
                // A null selection keeps the previous company list. Otherwise the field is
                // replaced directly, bypassing the ListaAziende setter, so the change notification
                // for ListaAziende is raised by hand.
                if (professionistacorrente != null)
                {
                    listaaziende = provider.GetAziende(professionistacorrente.Id);
                    OnPropertyChanged("ListaAziende");
                }

                OnPropertyChanged("ProfessionistaCorrente");
            }
        }

        private int annocorrente;

        public int AnnoCorrente
        {
            get => annocorrente;
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        private int mesecorrente;

        public int MeseCorrente
        {
            get => mesecorrente;
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }

        private VerificaDati verificaDati;

        /// <summary>
        /// EsportaCommand, EsportaCedoliniCommand, EsportaDelegheCommand and ImportaCommand share
        /// AbilitaEsportaCommand as their can-execute test; the remaining commands are always
        /// enabled.
        /// </summary>
        public DelegateCommand EsportaCommand { get; private set; }
        public DelegateCommand EsportaCedoliniCommand { get; private set; }
        public DelegateCommand EsportaDelegheCommand { get; private set; }

        public DelegateCommand ImportaCommand { get; private set; }
        public DelegateCommand VerificaCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand CambioEmailCommand { get; private set; }

        public VerificaDati VerificaDati
        {
            get => verificaDati;
            set
            {
                verificaDati = value;
                OnPropertyChanged("VerificaDati");
            }
        }

        #endregion

        private EsportaWeb.DataAccess.EsportaWebProvider provider = null;

        /// <summary>
        /// Order matters here. The professionals are loaded first, and selecting the first one
        /// fills ListaAziende through the ProfessionistaCorrente setter before any command
        /// evaluates AbilitaEsportaCommand. First throws InvalidOperationException if the provider
        /// returns no professionals.
        /// </summary>
        public EsportaWebVVM(EsportaWeb.DataAccess.EsportaWebProvider provider)
        {
            this.provider = provider;
            ListaProfessionisti = provider.GetProfessionisti();
            ProfessionistaCorrente = ListaProfessionisti.First();
            EsportaCommand = new DelegateCommand(o => EsportaDati(), o => AbilitaEsportaCommand());
            EsportaCedoliniCommand = new DelegateCommand(o => Fake(), o => AbilitaEsportaCommand());
            EsportaDelegheCommand = new DelegateCommand(o => EsportaDeleghe(), o => AbilitaEsportaCommand());

            ImportaCommand = new DelegateCommand(o => ImportaDati(), o => AbilitaEsportaCommand());
            VerificaCommand = new DelegateCommand(o => VerificaCedolini(), o => true);

            EsciCommand = new DelegateCommand(o => Libreria.InfoGlobali.ChiudiPagina("EsportaWeb"), o => true);
            CambioEmailCommand = new DelegateCommand(o => CambioEmailDipendente(), o => true);

            // The period defaults to the month and year held in InfoGlobali.
            swNoSovrascrivi = true;
            MeseCorrente = InfoGlobali.MeseCorrente;
            AnnoCorrente = InfoGlobali.AnnoCorrente;
        }

        /// <summary>
        /// The last selections seen by the AziendaCambioEmail and DipendenteEmail setters, kept to
        /// detect a real change of selection.
        /// </summary>
        private Azienda oldaziendaemail = null;
        private Professionista olddipendenteemail = null;

        /// <summary>
        /// Opens the change dialog bound to this view model; its ShowDialog returns the entered
        /// data, or null when cancelled. The data goes to user/changeemail. On KO the portal's
        /// errors are shown; otherwise the user may copy the new email into the local record
        /// through provider.AggiornaEmail. The portal is therefore already updated even if the user
        /// declines the local change.
        /// </summary>
        private void CambioEmailDipendente()
        {
            WPFCambioEmail w = new WPFCambioEmail(this);
            w.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            var dativariazione = w.ShowDialog();
            if (dativariazione == null)
                return;
            var json = Newtonsoft.Json.JsonConvert.SerializeObject(dativariazione);
            // The request JSON is also written to a new temporary file before it is sent.
            string filedisalvataggio = Path.GetTempFileName();
            var streamwriter = new StreamWriter(filedisalvataggio);
            streamwriter.Write(json);
            streamwriter.Flush();
            streamwriter.Close();
            var esitoricerca = sendtoelvetra("user/changeemail", json);
            var rispostaapp = Newtonsoft.Json.JsonConvert.DeserializeObject<RispostaApp>(esitoricerca);
            if (rispostaapp.esito == "KO")
            {
                System.Windows.MessageBox.Show("Errore cambio email : " + rispostaapp.errori);
            }
            else
            {
                var ris = MessageBox.Show("Aggiorno l'anagrafica del dipendente?",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (ris == MessageBoxResult.Yes)
                {
                    provider.AggiornaEmail(dativariazione);
                }
            }
        }

        private void VerificaCedolini()
        {
            // VerificaDati is rebuilt on every call, so the report starts from a fresh selection.
            // Each company becomes a Tabelle row with its numeric Codice turned into text and its
            // Id kept for the later request.
            VerificaDati = new VerificaDati();
            verificaDati.Aziende = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>(ListaAziende.Select(aziende => new Libreria.GestioneTabelle.Tabelle
            {
                Codice = aziende.Codice.ToString(),
                Descrizione = aziende.Descrizione,
                Id = aziende.Id
            }))
            {
                // This entry is added after the projected companies, so it comes last. Bridator null
                // Codice is what the report window reads as "all companies".
                new Libreria.GestioneTabelle.Tabelle() { Codice = null, Descrizione = "TUTTE" },
            };
            WPFReportDownload w = new WPFReportDownload(VerificaDati);
            w.ShowDialog();
        }

        public void Fake()
        {

        }

        public void EsportaCedolini()
        {

        }
        public void EsportaDeleghe()
        {
            
        }
        /// <summary>
        /// Downloads attendance sheets for each flagged company, for the current consultant, month
        /// and year, and hands them to provider.AggiornaDati. Each reply is parsed twice: first as
        /// RispostaApp to test esito, then as GetFoglioPresenzeResponse to get the sheets. A KO
        /// envelope skips only that company. A parsed response whose own esito is not "OK" stops
        /// the whole import, and companies already processed stay updated.
        /// </summary>
        private void ImportaDati()
        {
            // The flagged companies are copied into a new collection before the loop, so the loop
            // works on a fixed list.
            var aziendedaelaborare = new ObservableCollection<Azienda>(ListaAziende.Where(x => x.DaEsportare));
            LibreriaWS.WSPresenze.WSPresenzeSoapClient wsPresenzeSoapClient = LibreriaWS.EndPoints.CreaIstanzaWSPresenze();
            // Both exits after this point, the early return and the normal end, reset the cursor
            // to Arrow.
            Mouse.OverrideCursor = Cursors.Wait;
            foreach (var azienda in aziendedaelaborare)
            {
                GetFoglioPresenzeRequest getFoglioPresenzeRequest = new GetFoglioPresenzeRequest();
                getFoglioPresenzeRequest.Anno = AnnoCorrente;
                getFoglioPresenzeRequest.Mese = MeseCorrente;
                getFoglioPresenzeRequest.Consulente = ProfessionistaCorrente.CodiceFiscale;
                getFoglioPresenzeRequest.Azienda = azienda.CodiceFiscale;

                var jsonrequest = Newtonsoft.Json.JsonConvert.SerializeObject(getFoglioPresenzeRequest);

                string filedisalvataggio = Path.GetTempFileName();
                var streamwriter = new StreamWriter(filedisalvataggio);
                streamwriter.Write(jsonrequest);
                streamwriter.Flush();
                streamwriter.Close();

                var esitoricerca = sendtoelvetra("apipresenze/downloadfoglipresenza", jsonrequest);
                var rispostaapp = Newtonsoft.Json.JsonConvert.DeserializeObject<RispostaApp>(esitoricerca);
                if (rispostaapp.esito == "KO")
                {
                    MessageBox.Show("Errore scarico presenze : " + esitoricerca.Substring(2));
                    continue;
                }

                var risulricerca = Newtonsoft.Json.JsonConvert.DeserializeObject<GetFoglioPresenzeResponse>(esitoricerca);
                // A null response skips the company without any message.
                if (risulricerca != null)
                {
                    if (risulricerca.esito == "OK")
                    {
                        provider.AggiornaDati(risulricerca.Fogli, (bool)swNoSovrascrivi);
                    }
                    else
                    {
                        Mouse.OverrideCursor = Cursors.Arrow;
                        MessageBox.Show(risulricerca.errori);
                        return;
                    }
                }
            }

            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Importazione Completata");
        }

        /// <summary>
        /// Example: with three companies, one of them flagged, and runningthread false, the result
        /// is true; with none flagged or ListaAziende null, it is false.
        /// </summary>
        public bool AbilitaEsportaCommand()
        {
            if (ListaAziende == null || runningthread == true)
                return false;
            return ListaAziende.Count(x => x.DaEsportare) > 0;
        }

        private static string indirizzoelvetra;

        /// <summary>
        /// Address of the ElveTra portal, ending with "/": the registry value IndirizzoElveTra under
        /// the program's key (current user, then local machine), else the portal's own address.
        /// </summary>
        public static string IndirizzoElveTra
        {
            get => indirizzoelvetra ??= (Regedit.LeggiChiave(Regedit.TipoRegistro.CurrentUser, Regedit.ChiaveRegistro(), "IndirizzoElveTra")
                ?? Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, Regedit.ChiaveRegistro(), "IndirizzoElveTra")
                ?? "https://www.elvetra.com").ToString().TrimEnd('/') + "/";
            // Stores the value as given, without the trailing-slash normalisation; assigning null
            // makes the next read consult the registry again.
            set => indirizzoelvetra = value;
        }

        /// <summary>
        /// Appends the method path to IndirizzoElveTra, so "user/register" is sent to that address
        /// followed by user/register. The JSON goes through LibreriaWS.Sender, and the call waits
        /// on Result until the reply text arrives. Every portal call in this class goes through
        /// here.
        /// </summary>
        private string sendtoelvetra(String metodo, String json)
        {
            string endpoint = IndirizzoElveTra;
            endpoint += metodo;
            return LibreriaWS.Sender.ElveTraSendRequest(json, endpoint).Result;
        }

        /// <summary>
        /// Export sequence: confirm the period, ask whether to sync past dismissals, send the
        /// presence-code table once, then for each flagged company optionally sync dismissals and
        /// upload its data. Any KO reply restores the cursor, shows the errors and stops. Companies
        /// before the failing one stay exported, and later ones are not sent.
        /// </summary>
        private void EsportaDati()
        {
            bool ricercalicenziamenti = false;
            var ris = MessageBox.Show(
                "Confermi l'esportazione dei dati per il mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " +
                AnnoCorrente.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            // Answering No here returns before the wait cursor is set, so there is nothing to
            // restore.
            if (ris == MessageBoxResult.No)
                return;
            Mouse.OverrideCursor = Cursors.Wait;
            ris = MessageBox.Show("Sincronizzazione eventuali licenziamenti pregressi?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            if (ris == MessageBoxResult.Yes)
                ricercalicenziamenti = true;

            ObservableCollection<Azienda> aziendedaelaborare =
                new ObservableCollection<Azienda>(ListaAziende.Where(x => x.DaEsportare));

            // Each presence code carries the licence from InfoGlobali. Giornaliero becomes true
            // only for the text "S", and Tipo is cast to Int32.
            List<CodiciPresenza> codici = new List<CodiciPresenza>();
            foreach (var rigapresenza in provider.GetCodiciPresenza())
            {
                codici.Add(new CodiciPresenza()
                {
                    Descrizione = rigapresenza.Descrizione,
                    Codice = rigapresenza.Codice,
                    LicenzaUso = InfoGlobali.LicenzaUso,
                    Giornaliero = rigapresenza.Giornaliero == "S",
                    Tipo = (Int32)rigapresenza.Tipo
                });
            }

            var jsoncodici = Newtonsoft.Json.JsonConvert.SerializeObject(codici);
            // Sent once per run, before any company; a KO here stops the export before any company
            // is processed.
            var esitocodici = sendtoelvetra("apipresenze/setcodicipresenza", jsoncodici);
            var rispostaapp1 = Newtonsoft.Json.JsonConvert.DeserializeObject<RispostaApp>(esitocodici);
            if (rispostaapp1.esito == "KO")
            {
                Mouse.OverrideCursor = Cursors.Arrow;
                MessageBox.Show(rispostaapp1.errori);
                return;
            }

            foreach (var azienda in aziendedaelaborare)
            {
                string esitoupload;
                // When requested, a company's dismissals are synchronised before its data upload.
                if (ricercalicenziamenti)
                {
                    DatiLicenziamenti datilicenziamenti = provider.GetDatiLicenziamenti(azienda.Id);
                    string jsondatilicenziamenti = Newtonsoft.Json.JsonConvert.SerializeObject(datilicenziamenti);
                    var espsync = sendtoelvetra("apipresenze/sincronizzalicenziamenti", jsondatilicenziamenti);
                    var rispostaapp = Newtonsoft.Json.JsonConvert.DeserializeObject<RispostaApp>(espsync);
                    if (rispostaapp.esito == "KO")
                    {
                        Mouse.OverrideCursor = Cursors.Arrow;
                        MessageBox.Show(rispostaapp.errori);
                        return;
                    }
                }

                DatoUpload datoupload = provider.GetDatoUpload(azienda.Id);
                string jsoncedolini = Newtonsoft.Json.JsonConvert.SerializeObject(datoupload);
                esitoupload = sendtoelvetra("apipresenze/uploaddatipresenze", jsoncedolini);
                var rispostaapp2 = Newtonsoft.Json.JsonConvert.DeserializeObject<RispostaApp>(esitoupload);
                if (rispostaapp2.esito == "KO")
                {
                    Mouse.OverrideCursor = Cursors.Arrow;
                    MessageBox.Show(rispostaapp2.errori);
                    return;
                }
            }

            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Esportazione dati completata con successo");
        }

        /// <summary>
        /// Registers portal accounts for the consultant, for each flagged company and for that
        /// company's employees from provider.GetDatiDipendenti, except where TipoServizioOnline is
        /// "P". It returns silently when Varie.LeggiQuantitaModulo for AnnoCorrente gives zero.
        /// Company emails are checked while the list is built, so a missing email stops the run
        /// before any request is sent.
        /// </summary>
        internal void SincronizzaWeb()
        {
            if (Varie.LeggiQuantitaModulo(71, AnnoCorrente) == 0)
                return;
            if (ListaAziende.Count(x => x.DaEsportare) == 0)
            {
                MessageBox.Show("Selezionare le aziende da sincronizzare");
                return;
            }

            // The consultant account goes first, then each company followed by bridator employees, so
            // the consultant exists before the accounts that reference it.
            List<RegisterModel> dati = new List<RegisterModel>();
            var registerprofessionista = new RegisterModel
            {
                consulente = null,
                azienda = null,
                password = GeneraPWD(),
                email = professionistacorrente.Email,
                licenzauso = InfoGlobali.LicenzaUso,
                ragionprinevane = professionistacorrente.Descrizione,
                role = "Consulente",
                username = professionistacorrente.CodiceFiscale
            };
            dati.Add(registerprofessionista);
            // One password is generated per run and shared by every company and employee account.
            // Only the consultant gets bridator own.
            var pwd = GeneraPWD();
            foreach (var azienda in ListaAziende.Where(x => x.DaEsportare))
            {
                // A flagged company without an email ends the whole run, discarding the accounts
                // already listed, since none has been sent yet.
                if (string.IsNullOrEmpty(azienda.Email))
                {
                    MessageBox.Show("Inserire l'indirizzo email per la ditta " + azienda.Descrizione);
                    return;
                }

                var registerazienda = new RegisterModel
                {
                    consulente = professionistacorrente.CodiceFiscale,
                    azienda = null,
                    password = pwd,
                    email = azienda.Email,
                    licenzauso = null,
                    ragionprinevane = azienda.Descrizione,
                    role = "Azienda",
                    username = azienda.CodiceFiscale
                };
                dati.Add(registerazienda);
                if (azienda.TipoServizioOnline != "P")
                {
                    var datiemployee = provider.GetDatiDipendenti(azienda.Id);
                    foreach (var reg in datiemployee)
                    {
                        // Employee records from the provider receive the shared run password,
                        // replacing whatever password they came with.
                        reg.password = pwd;
                        dati.Add(reg);
                    }
                }
            }

            StringBuilder errori = new StringBuilder();
            
            // Requests are sent one at a time in list order. An invalid address shows a message
            // and ends the loop. A KO reply records the error and also ends the loop, so accounts
            // sent earlier stay registered and later ones are not sent.
            foreach (var register in dati)
            {
                if (!isValidEmail(register.email))
                {
                    MessageBox.Show("Il dipendente " + register.ragionprinevane + " ha un indirizzo email non valido " +
                                    register.email + ". Correggerlo e ripetere l'operazione");
                    break;
                }

                string jsonrequest = Newtonsoft.Json.JsonConvert.SerializeObject(register);
                var esitoricerca = sendtoelvetra("user/register", jsonrequest);
                var rispostaapp = Newtonsoft.Json.JsonConvert.DeserializeObject<RispostaApp>(esitoricerca);
                if (rispostaapp.esito == "KO")
                {
					errori.AppendLine("Dipendente " + register.ragionprinevane + " " + rispostaapp.errori);
					break;
                }
            }

            // Shows the recorded error, or the success message when none was recorded.
            if (errori.Length > 0)
                MessageBox.Show(errori.ToString());
            else
                MessageBox.Show("Sincronizzazione terminata con successo");
        }

        /// <summary>
        /// The empty check comes first because MailAddress rejects null and empty strings with
        /// ArgumentNullException and ArgumentException, which the catch below does not handle. Any
        /// other malformed text raises FormatException and yields false.
        /// </summary>
        bool isValidEmail(string emailaddress)
        {
            if (string.IsNullOrEmpty(emailaddress))
                return false;
            try
            {
                MailAddress m = new MailAddress(emailaddress);

                return true;
            }
            catch (FormatException)
            {
                return false;
            }
        }

        /// <summary>
        /// Builds a 16-character password from lower-case letters, upper-case letters, the digits 1
        /// to 9 and a symbol set, drawing with RandomNumberGenerator. The do-while repeats the
        /// whole draw until all four sets appear at least once; the condition holds, and the loop
        /// runs again, whenever any of ls, lc, num or symbol is false. Example: a draw that picks
        /// no symbol in its 16 characters is discarded and regenerated.
        /// </summary>
        internal string GeneraPWD()
        {
            bool ls = false, lc = false, num = false, symbol = false;
            StringBuilder sb = new StringBuilder();
            List<string> base_char = new List<string>()
            {
                "abcdefghijklmnopqursuvwxyz",
                "ABCDEFGHIJKLMNOPQRSTUVWXYZ",
                "123456789",
                "!@£$%^*()#€"
            };
            do
            {
                sb = new StringBuilder();
                // The flags are cleared on each attempt, so a set seen in a rejected draw does not
                // count toward the next one.
                ls = lc = num = symbol = false;
                for (int i = 0; i < 16; i++)
                {
                    // Each character first picks one of the four sets uniformly, then a character
                    // within it, so a character's chance depends on the size of bridator set.
                    int choice = RandomNumberGenerator.GetInt32(0, 4);
                    if (choice == 0)
                        ls = true;
                    if (choice == 1)
                        lc = true;
                    if (choice == 2)
                        num = true;
                    if (choice == 3)
                        symbol = true;
                    int num2 = RandomNumberGenerator.GetInt32(0, base_char[choice].Length);
                    sb.Append(base_char[choice][num2]);
                }
            } while (!(ls && lc && num) || !symbol);

            return sb.ToString();
        }
    }
}
