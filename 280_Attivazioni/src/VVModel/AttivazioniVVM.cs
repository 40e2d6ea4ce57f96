/*
 * View model behind the activations screen: it builds a side panel of buttons, swaps the hosted
 * user control according to the clicked caption, and holds the state each page binds to. Clients,
 * modules and activation types are loaded from the AttivazioniProvider in the constructor.
 * Renewal, block, control, FE and transfer lists are filled on demand by the matching Carica
 * methods. The Software page works on ClienteCorrente, ListaModuli and AnnoAttivazione, and
 * RinnovaModuli reuses that same state to push client, module and yearly data to the activations
 * web service. ListaUC and Pannello are not created here, so they must be assigned before buttons
 * are built or pages are changed.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Windows;
using System.Windows.Controls;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using Attivazioni.DataAccess;
using System.Linq;
using Libreria;
using LibreriaWS;
using LibreriaWeb;
using LibreriaWS.WSAttivazioni;
using Controlli.Command;
using System.Collections.ObjectModel;
using Libreria.GestioneTabelle;
using Attivazioni.Model;
using System.Reflection;
using Moduli = Attivazioni.Model.Moduli;
using Cliente = Attivazioni.Model.Cliente;
using LicenzeDemo = Attivazioni.Model.LicenzeDemo;
using DatiClienteFE = LibreriaWS.WSAttivazioni.DatiClienteFE;
using ModuliAnno = LibreriaWS.WSAttivazioni.ModuliAnno;

namespace Attivazioni.VVModel
{
    public partial class AttivazioniVVM : ZENRELORModel
    {
        // Stack dele UserControl
        public Stack<UserControl> ListaUC;

        // Oggetto di connessione al database
        private AttivazioniProvider provider;

        // Lista Clienti
        private ObservableCollection<Cliente> lclienti;
        public Controlli.StackPanel Pannello { get; set; }
        /// <summary>
        /// Caption of the chosen panel. It is normally written by btn_Click, but VediAttivazione
        /// sets it directly to "Software" so it can open that page without a click.
        /// </summary>
        public string PannelloAttivo { get; set; }

        // Proprietà command
        public DelegateCommand PannelloCommand { get; private set; }
        /// <summary>
        /// ChiudiCommand closes the whole "Attivazioni" page through InfoGlobali. EsciCommand only
        /// leaves the current user control and re-enables the panel buttons.
        /// </summary>
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }

        // Proprietà lista clienti
        public ObservableCollection<Cliente> LClienti
        {
            get { return lclienti; }
            set { SetValue(ref lclienti, value); }
        }

        private ObservableCollection<LicenzeDemo> listalicenzedemo;
        public ObservableCollection<LicenzeDemo> ListaLicenzeDemo
        {
            get { return listalicenzedemo; }
            set { listalicenzedemo = value; OnPropertyChanged("ListaLicenzeDemo"); }
        }

        //Proprietà parte generale
        public DelegateCommand VisualizzaGeneraleCommand { get; private set; }
        /// <summary>
        /// Filter values for the Generale page; VisualizzaGenerale passes the client, both optional
        /// dates and TipoGenerale to the provider in that order.
        /// </summary>
        private Cliente clientegenerale;
        public Cliente ClienteGenerale
        {
            get { return clientegenerale; }
            set { SetValue(ref clientegenerale, value); }
        }
        private DateTime? datadalgenerale;
        public DateTime? DatadalGenerale
        {
            get { return datadalgenerale; }
            set { SetValue(ref datadalgenerale, value); }
        }
        private DateTime? dataalgenerale;
        public DateTime? DataalGenerale
        {
            get { return dataalgenerale; }
            set { SetValue(ref dataalgenerale, value); }
        }
        /// <summary>
        /// Plain auto-property with no change notification; its choices come from LTipiAttivazione,
        /// which the constructor loads from GestoreTabelle ordered by code.
        /// </summary>
        public Libreria.GestioneTabelle.Tabelle TipoGenerale { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> LTipiAttivazione { get; set; }

        //Proprietà lista dele attivazioni
        private ObservableCollection<Model.Attivazioni> lattivazioni;
        public ObservableCollection<Model.Attivazioni> LAttivazioni
        {
            get { return lattivazioni; }
            set { SetValue(ref lattivazioni, value); }
        }

        // Proprietà dela attivazione
        private Model.Attivazioni attivazionecorrente;
        public Model.Attivazioni AttivazioneCorrente
        {
            get { return attivazionecorrente; }
            set { SetValue(ref attivazionecorrente, value); }
        }

        // Proprietà attivazion software
        private Cliente clientecorrente;
        /// <summary>
        /// Unlike most setters here, this one always notifies, even when the value is unchanged. It
        /// ties ModificaModuli to whether a client is chosen: null turns module editing off, any
        /// client turns it on. Callers that want editing off for a chosen client, such as
        /// VediAttivazione, must set ModificaModuli after this property.
        /// </summary>
        public Cliente ClienteCorrente
        {
            get { return clientecorrente; }
            set
            {
                clientecorrente = value;
                if (clientecorrente == null)
                    ModificaModuli = false;
                else
                    ModificaModuli = true;
                OnPropertyChanged("ClienteCorrente");

            }
        }
        private string serialecorrente;
        public string SerialeCorrente
        {
            get { return serialecorrente; }
            set { serialecorrente = value; OnPropertyChanged("SerialeCorrente"); }
        }
        private string tipocorrente;
        public string TipoCorrente
        {
            get { return tipocorrente; }
            set { tipocorrente = value; OnPropertyChanged("TipoCorrente"); }
        }
        private short quantitacorrente;
        public short QuantitaCorrente
        {
            get { return quantitacorrente; }
            set { quantitacorrente = value; OnPropertyChanged("QuantitaCorrente"); }
        }
        private DateTime datacorrente;
        public DateTime DataCorrente
        {
            get { return datacorrente; }
            set { datacorrente = value; OnPropertyChanged("DataCorrente"); }
        }
        private string oracorrente;
        public string OraCorrente
        {
            get { return oracorrente; }
            set { oracorrente = value; OnPropertyChanged("OraCorrente"); }
        }
        private string codicecorrente;
        public string CodiceCorrente
        {
            get { return codicecorrente; }
            set { codicecorrente = value; OnPropertyChanged("CodiceCorrente"); }
        }
        /// <summary>
        /// Holds the full result of the last web-service read, while ListaClientiFe is the filtered
        /// copy shown on the page. Every batch action (InviaXls, AttivaDocEasy, NonInviati,
        /// NonAttivati) works on the filtered copy only.
        /// </summary>
        public ObservableCollection<DatiClienteFE> ListaClientiFeCompleta { get; set; }
        private ObservableCollection<DatiClienteFE> listaclientife;
        public ObservableCollection<DatiClienteFE> ListaClientiFe
        {
            get { return listaclientife; }
            set { listaclientife = value; OnPropertyChanged("ListaClientiFe"); }
        }

        /// <summary>
        /// Loaded once in the constructor and shared by several pages. VediAttivazione and
        /// Azzeradati change the selection and expiry date of its items in place, and
        /// CalcoloAttivazioneSoftware and the provider calls read it.
        /// </summary>
        private ObservableCollection<Moduli> listaModuli;
        public ObservableCollection<Moduli> ListaModuli
        {
            get { return listaModuli; }
            set { listaModuli = value; OnPropertyChanged("ListaModuli"); }
        }
        /// <summary>
        /// Filled by GetDatiCliente and read by AggiornaDatiWebCliente, which sends one module-sync
        /// call per item.
        /// </summary>
        private ObservableCollection<Moduli> listamodulicliente;
        public ObservableCollection<Moduli> ListaModuliCliente
        {
            get { return listamodulicliente; }
            set { listamodulicliente = value; OnPropertyChanged("ListaModuliCliente"); }
        }
        /// <summary>
        /// Per-year module list, also filled by GetDatiCliente; AggiornaDatiWebCliente sends it as
        /// one ModuliAnno array.
        /// </summary>
        private ObservableCollection<Moduli> listamodulianno;
        public ObservableCollection<Moduli> ListaModuliAnno
        {
            get { return listamodulianno; }
            set { listamodulianno = value; OnPropertyChanged("ListaModuliAnno"); }
        }
        /// <summary>
        /// Starts true and afterwards follows ClienteCorrente, except in VediAttivazione, which
        /// forces it off.
        /// </summary>
        private bool modificamoduli = true;
        public bool ModificaModuli
        {
            get { return modificamoduli; }
            set
            {
                modificamoduli = value;
                OnPropertyChanged("ModificaModuli");
            }
        }

        /// <summary>
        /// RichiamoPannello sets it back to true on every page switch; only VediAttivazione turns
        /// it off, to show a past activation read-only.
        /// </summary>
        private bool modificabile = true;
        public bool Modificabile
        {
            get { return modificabile; }
            set
            {
                modificabile = value;
                OnPropertyChanged("Modificabile");
            }
        }

        /// <summary>
        /// Reset to the current year each time the Software page is opened. It drives
        /// GetDatiCliente, CaricaDatiRinnovo and the default expiry used in AggiornaDatiWebCliente.
        /// </summary>
        private int annoattivazione;
        public int AnnoAttivazione
        {
            get { return annoattivazione; }
            set
            {
                annoattivazione = value;
                OnPropertyChanged("AnnoAttivazione");
            }
        }

        /// <summary>
        /// When true, AggiornaDatiWebCliente adds a final AggiornaRiattivazioneAnno call, but only
        /// if every earlier sync step succeeded.
        /// </summary>
        private bool swriscaricaattivazione;
        public bool swRiscaricaAttivazione
        {
            get { return swriscaricaattivazione; }
            set
            {
                swriscaricaattivazione = value;
                OnPropertyChanged("swRiscaricaAttivazione");
            }
        }
        private ObservableCollection<Controllo> listacontrollo;
        public ObservableCollection<Controllo> ListaControllo
        {
            get { return listacontrollo; }
            set
            {
                listacontrollo = value;
                OnPropertyChanged("ListaControllo");
            }
        }
        /// <summary>
        /// Shared by the Rinnovi and Blocchi pages: CaricaDatiRinnovo and CaricaDatiBlocchi both
        /// replace it, and the DaRinnovare flag picks the rows for RinnovaModuli or BloccaClienti.
        /// </summary>
        private ObservableCollection<Rinnovo> listarinnovo;
        public ObservableCollection<Rinnovo> ListaRinnovo
        {
            get { return listarinnovo; }
            set
            {
                listarinnovo = value;
                OnPropertyChanged("ListaRinnovo");
            }
        }

        /// <summary>
        /// Starts at 100. It is the threshold passed to provider.CaricaDatiBlocchi when the block
        /// candidates are loaded.
        /// </summary>
        private decimal importominimo = 100;
        public decimal ImportoMinimo
        {
            get { return importominimo; }
            set
            {
                importominimo = value;
                OnPropertyChanged("ImportoMinimo");
            }
        }
        // Filtri ricerca travasi
        private int licenzausofiltro;
        /// <summary>
        /// This filter, DatabaseFiltro and swPassati are passed unchanged to
        /// CaricaTravasiCentroPaghe.
        /// </summary>
        public int LicenzaUsoFiltro
        {
            get { return licenzausofiltro; }
            set
            {
                licenzausofiltro = value;
                OnPropertyChanged("LicenzaUsoFiltro");
            }
        }
        private string databasefiltro;
        public string DatabaseFiltro
        {
            get { return databasefiltro; }
            set
            {
                databasefiltro = value;
                OnPropertyChanged("DatabaseFiltro");
            }
        }
        private bool swpassati;
        public bool swPassati
        {
            get { return swpassati; }
            set
            {
                swpassati = value;
                OnPropertyChanged("swPassati");
            }
        }

        private ObservableCollection<TravasiCentroPaghe> listatravasi;
        public ObservableCollection<TravasiCentroPaghe> ListaTravasi
        {
            get { return listatravasi; }
            set
            {
                listatravasi = value;
                OnPropertyChanged("ListaTravasi");
            }
        }

        /// <summary>
        /// Filter options for the FE page. Each Codice matches a case in CaricaDatiFE, and the
        /// chosen code is held in TipoAttivazione.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaDatiFE { get; set; }
        private string tipoattivazione;
        public string TipoAttivazione
        {
            get { return tipoattivazione; }
            set
            {
                tipoattivazione = value;
                OnPropertyChanged("TipoAttivazione");
            }
        }

        // Costruttore base del modello
        public AttivazioniVVM(AttivazioniProvider provider)
        {
            // Clients, activation types and modules are read once here, so later edits in the
            // database are not seen until a new instance is built.
            this.provider = provider;
            LClienti = provider.GetClienti(true);
            LTipiAttivazione = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(21, OrdineTabelle.Codice);
            ListaModuli = provider.GetModuli();
            ListaDatiFE = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // A null code matches no case in CaricaDatiFE and falls to its default branch, which
            // shows the whole list.
            ListaDatiFE.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Tutti" });
            ListaDatiFE.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "IN", Descrizione = "Inviati" });
            ListaDatiFE.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "NI", Descrizione = "Non inviati" });
            ListaDatiFE.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "AT", Descrizione = "Attivate" });
            ListaDatiFE.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "NA", Descrizione = "Non Attivate" });
            // Command
            PannelloCommand = new DelegateCommand(o => RichiamoPannello(), o => true);
            // Every command can always execute; any checks happen inside the called methods.
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            VisualizzaGeneraleCommand = new DelegateCommand(o => VisualizzaGenerale(), o => true);
        }
        private void VisualizzaGenerale()
        {
            // Replaces LAttivazioni with the provider's result for the current Generale filters.
            LAttivazioni = provider.GetAttivazioni(ClienteGenerale, DatadalGenerale, DataalGenerale, TipoGenerale);
        }

        /// <summary>
        /// True once a client has been picked for the Generale filter.
        /// </summary>
        private bool CanVisualizzaGenerale()
        {
            return ClienteGenerale != null;
        }
        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("Attivazioni");
        }

        private void Esci()
        {
            // Buttons are re-enabled before the page is left, so panel navigation works again
            // after leaving a page.
            AbilitaDisabilitaBottoniPannello(true);
            InfoPage.EsciPage(ListaUC);
        }

        public void CreaPannelloAttivazioni()
        {
            // Clearing first lets this method run more than once, as Azzeradati does, without
            // doubling the buttons.
            Pannello.Children.Clear();
            AggiungiBottonePannello("Generale");
            AggiungiBottonePannello("Software");
            AggiungiBottonePannello("Controllo");
            AggiungiBottonePannello("Rinnovi");
            AggiungiBottonePannello("Blocchi");
            // The Ricalcolo button is added only when both InfoGlobali conditions hold, so
            // RicalcolaAnni cannot be reached from the panel otherwise.
            if (InfoGlobali.LicenzaUso == "9999" && InfoGlobali.ProfiloUtente == 32)
                AggiungiBottonePannello("Ricalcolo");
            AggiungiBottonePannello("FE attivazioni");
            AggiungiBottonePannello("Licenze DEMO");
            AggiungiBottonePannello("Travasi CP");

        }
        /// <summary>
        /// Adds a panel button: its click records the caption (btn_Click), then its command opens
        /// that panel (RichiamoPannello).
        /// </summary>
        private void AggiungiBottonePannello(string testo)
        {
            Controlli.Button btn = new Controlli.Button();
            btn.Content = testo;
            btn.HorizontalAlignment = HorizontalAlignment.Stretch;
            btn.Click += btn_Click;
            btn.Command = PannelloCommand;
            Pannello.Children.Add(btn);
        }
        /// <summary>
        /// Enables or disables only the Controlli.Button children of Pannello; any other child is
        /// skipped by the as-cast.
        /// </summary>
        private void AbilitaDisabilitaBottoniPannello(bool valore)
        {
            foreach (var o in Pannello.Children)
            {
                Controlli.Button temp = o as Controlli.Button;
                if (temp != null)
                {
                    temp.IsEnabled = valore;
                }
            }
        }
        /// <summary>
        /// Bolds only the clicked button and stores bridator caption in PannelloAttivo. RichiamoPannello
        /// switches on that text, so captions and case labels must stay identical.
        /// </summary>
        private void btn_Click(object sender, RoutedEventArgs e)
        {
            foreach (var o in Pannello.Children)
            {
                Controlli.Button temp = o as Controlli.Button;
                if (temp != null)
                {
                    temp.FontWeight = System.Windows.FontWeights.Normal;
                }
            }
            Controlli.Button btn = (Controlli.Button)sender;
            btn.FontWeight = System.Windows.FontWeights.Bold;
            PannelloAttivo = btn.Content.ToString();
        }
        /// <summary>
        /// An unknown or null caption matches no case, so only Modificabile is reset and the
        /// current page stays.
        /// </summary>
        private void RichiamoPannello()
        {
            Modificabile = true;
            switch (PannelloAttivo)
            {
                case "Generale":
                    InfoPage.CambiaPage<UCAttivazioniVisualizza>(ListaUC, this);
                    break;
                case "Software":
                    // Set before the page change so the Software page starts on the current year.
                    AnnoAttivazione = DateTime.Today.Year;
                    InfoPage.CambiaPage<UCAttivazioniSoftware>(ListaUC, this);
                    break;
                case "Controllo":
                    InfoPage.CambiaPage<UCAttivazioniControllo>(ListaUC, this);
                    break;
                case "Rinnovi":
                    InfoPage.CambiaPage<UCAttivazioniRinnovi>(ListaUC, this);
                    break;
                case "Blocchi":
                    InfoPage.CambiaPage<UCAttivazioniBlocchi>(ListaUC, this);
                    break;
                case "Ricalcolo":
                    InfoPage.CambiaPage<UCAttivazioniRicalcolo>(ListaUC, this);
                    break;
                case "FE attivazioni":
                    InfoPage.CambiaPage<UCAttivazioniFE>(ListaUC, this);
                    break;
                case "Licenze DEMO":
                    InfoPage.CambiaPage<UCLicenzeDemo>(ListaUC, this);
                    break;
                case "Travasi CP":
                    InfoPage.CambiaPage<UCAttivazioniTravasiCP>(ListaUC, this);
                    break;

            }
        }
        /// <summary>
        /// Gets the property name from the calling setter's method name by dropping its first four
        /// characters. For example, a call from set_LClienti gives "LClienti". It must therefore be
        /// called directly from a property setter.
        /// </summary>
        protected void SetValue<T>(ref T oldValue, T newValue)
        {
            System.Diagnostics.StackFrame frame = new System.Diagnostics.StackFrame(1);
            string methodName = frame.GetMethod().Name;
            var propName = methodName.Substring(4);

            // A null old value always counts as a change, so a null-to-null assignment still
            // raises the notification. Otherwise Equals decides, and equal values raise nothing.
            if (oldValue == null || !oldValue.Equals(newValue))
            {
                oldValue = newValue;
                OnPropertyChanged(propName);
            }
        }
        /// <summary>
        /// Expects ClienteCorrente to be set. It shows an error and returns false only when that
        /// client has no LicenzaUso.
        /// </summary>
        internal bool ControlloCliente()
        {
            if (ClienteCorrente.LicenzaUso == null)
            {
                MessageBox.Show("Licenza d'uso inesistente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            return true;
        }

        /// <summary>
        /// Pops controls off ListaUC and removes them from the Grid that hosts the top one, until a
        /// UCAttivazioniVisualizza comes up. That control is pushed back and added to the grid
        /// again. If none is on the stack, Pop eventually runs on an empty stack.
        /// </summary>
        internal void EsciPageAttivazioni()
        {
            UserControl uc = ListaUC.Pop();
            Grid griglia = uc.Parent as Grid;
            var tipo = uc.GetType();
            while (tipo != typeof(UCAttivazioniVisualizza))
            {
                griglia.Children.Remove(uc);
                uc = ListaUC.Pop();
                tipo = uc.GetType();
            }
            ListaUC.Push(uc);
            griglia.Children.Add(ListaUC.Peek());
        }

        internal void GetDateCliente()
        {
            // Hands ClienteCorrente and the shared ListaModuli to the provider; nothing is
            // assigned here.
            provider.GetDateCliente(ClienteCorrente, ListaModuli);
        }

        internal void GetDatiCliente()
        {
            // Needs ClienteCorrente to be set. Both lists are built for that client from
            // ListaModuli, the second also for AnnoAttivazione.
            ListaModuliCliente = provider.GetDatiCliente(ClienteCorrente.Id!, ListaModuli);
            ListaModuliAnno = provider.GetDatiClienteAnno(ClienteCorrente.Id!, AnnoAttivazione, ListaModuli);
        }

        internal void CalcoloAttivazioneSoftware()
        {
            // Cleared first, so a missing or inactive serial leaves no stale code on screen.
            CodiceCorrente = null;
            if (string.IsNullOrEmpty(SerialeCorrente))
            {
                MessageBox.Show("Manca seriale!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                // The serial is stored in upper case before it is checked and used, so the
                // provider and the calculation both see that form.
                SerialeCorrente = SerialeCorrente.ToUpper();
                if (!provider.VerificaSeriale(ClienteCorrente, SerialeCorrente))
                {
                    MessageBox.Show("ATTENZIONE! Seriale inattivo!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                }
                else
                {
                    HardDriveInfo hd = new HardDriveInfo();
                    List<LibreriaWeb.Moduli> l = new List<LibreriaWeb.Moduli>();
                    foreach (Moduli s in ListaModuli)
                    {
                        if (s.Selezionato && s.DataScadenza != null)
                        {
                            l.Add(new LibreriaWeb.Moduli { Id = s.Id, DataScadenza = s.DataScadenza });
                        }
                    }
                    // Every module Id in ListaModuli goes into the request, whether or not it is
                    // selected.
                    List<int> listamoduli = new List<int>();
                    foreach (var m in ListaModuli)
                        listamoduli.Add((int)m.Id);
                    LibreriaWeb.Attivazione att = new LibreriaWeb.Attivazione
                    {
                        LicenzaUso = ClienteCorrente.LicenzaUso.ToString()!,
                        RagionprineVane = ClienteCorrente.RagionprineVane!,
                        NrPostazioni = (int)ClienteCorrente.NumeroPostazioni,
                        Seriale = SerialeCorrente,
                        ListaModuli = listamoduli
                    };
                    // The code is produced locally by HardDriveInfo.CalcolaAttivazione from
                    // licence, name, station count, serial and module Ids.
                    CodiceCorrente = hd.CalcolaAttivazione(att);
                }
            }
        }

        internal void AggiornaDatiCliente()
        {
            // A zero station count stops the save with an error; only a non-zero value reaches the
            // provider.
            if (ClienteCorrente.NumeroPostazioni == 0)
            {
                MessageBox.Show("Indicare il numero di postazioni!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            provider.AggiornaDatiCliente(ClienteCorrente);
        }

        /// <summary>
        /// Shows a stored activation on the Software page in read-only form. The page is opened
        /// first so its control is on top of ListaUC when Peek is called.
        /// </summary>
        internal void VediAttivazione(Model.Attivazioni att)
        {
            PannelloAttivo = "Software";
            RichiamoPannello();
            // The client is looked up by att.IdClienteInterno and a Clone is assigned. If no
            // client matches, FirstOrDefault returns null and Clone throws.
            ClienteCorrente = (Cliente)LClienti.FirstOrDefault(c => c.Id == att.IdClienteInterno).Clone();
            Modificabile = false;
            // Must follow the ClienteCorrente assignment, because that setter turns ModificaModuli
            // back on.
            ModificaModuli = false;
            SerialeCorrente = att.Seriale;
            CodiceCorrente = att.CodiceAttivazione;
            UCAttivazioniSoftware uc = null;
            // RichiamoPannello with "Software" pushed a UCAttivazioniSoftware, so the top of
            // ListaUC is expected to be that control.
            uc = ListaUC.Peek() as UCAttivazioniSoftware;
            uc.txtDatascadenza.Text = ClienteCorrente.DataScadenzaContratto;
            String date = att.DateModuli!;
            int pos = 0;
            int modulo = 0;
            // DateModuli is read as 13-character records: day at 0–1, month at 3–4, year at 6–9
            // and module Id at 10–12, with positions 2 and 5 skipped. For example, "31-12-2030005"
            // gives module 5, expiring 31 December 2030. Matching modules get that date and are
            // selected; unknown Ids are ignored. The loop ends when pos reaches the string length.
            while (!string.IsNullOrEmpty(date.Substring(pos, 13)))
            {
                modulo = short.Parse(date.Substring(pos + 10, 3));
                int giorno = short.Parse(date.Substring(pos, 2));
                int mese = short.Parse(date.Substring(pos + 3, 2));
                int anno = short.Parse(date.Substring(pos + 6, 4));
                DateTime data = new DateTime(anno, mese, giorno);
                var m = ListaModuli.FirstOrDefault(x => x.Id == modulo);
                if (m != null)
                {
                    m.DataScadenza = data;
                    m.selezionato = true;
                }
                pos += 13;
                if (pos >= date.Length)
                    break;
            }
        }

        /// <summary>
        /// Resets the Software page. Nulling the client also turns ModificaModuli off through bridator
        /// setter, and every module loses bridator selection and expiry date.
        /// </summary>
        internal void Azzeradati()
        {
            ClienteCorrente = null;
            CodiceCorrente = null;
            DataCorrente = DateTime.Today;
            OraCorrente = "";
            // Each part is zero-padded to two digits, so 9:05:03 becomes "09:05:03".
            OraCorrente = DateTime.Now.Hour.ToString("00") + ":" + DateTime.Now.Minute.ToString("00") + ":" + DateTime.Now.Second.ToString("00");
            CreaPannelloAttivazioni();
            foreach (Moduli m in ListaModuli)
            {
                m.Selezionato = false;
                m.DataScadenza = null;
            }
        }

        internal void CaricaDatiControllo()
        {
            // Replaces the list each time, so unsaved edits are lost on reload.
            ListaControllo = provider.CaricaDatiControllo();
        }

        internal void AggiornaDatiControllo()
        {
            // Writes the whole ListaControllo back through the provider, edited rows or not.
            provider.AggiornaDatiControllo(ListaControllo);
        }

        internal void CaricaDatiRinnovo()
        {
            // Renewal candidates depend on AnnoAttivazione, so the year must be set before
            // loading.
            ListaRinnovo = provider.CaricaDatiRinnovo(AnnoAttivazione);
        }

        /// <summary>
        /// For each row marked DaRinnovare, it makes that client current, loads its module lists
        /// and pushes them to the web. The order matters, because AggiornaDatiWebCliente reads the
        /// lists GetDatiCliente fills. Afterward, ClienteCorrente is left on the last client
        /// processed.
        /// </summary>
        internal void RinnovaModuli()
        {
            foreach (Rinnovo item in ListaRinnovo.Where(x => x.DaRinnovare))
            {
                // First throws if a renewal row's client is missing from LClienti.
                ClienteCorrente = LClienti.First(x => x.Id == item.IdClientiInterno);
                GetDatiCliente();
                AggiornaDatiWebCliente();
            }
            MessageBox.Show("Sincronizzazione dati completata", InfoGlobali.TitoloMessaggio);
        }

        internal void DeselezionaRinnovi()
        {
            foreach (var item in ListaRinnovo)
            {
                // Clears the DaRinnovare mark on every row, so a later RinnovaModuli or
                // BloccaClienti run processes nothing.
                item.DaRinnovare = false;
            }
        }

        // Carico i dati del singolo cliente dele attivazioni e richiamo il web service per inserire il record sul web
        public void AggiornaDatiWebCliente()
        {
            WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
            // The clear runs before the block check, so a client with a blocked contract ends up
            // with bridator web data removed and nothing re-sent.
            ws.AzzeraDatiCliente(ClienteCorrente.LicenzaUso.ToString());
            bool swtutto_ok = true;
            if (ClienteCorrente.ContrattoBloccato == true)
                return;

            // Defaults to 9999 and takes the client's LicenzaUsoRivenditore when that is neither
            // null nor zero. For example, a value of 12 sends 12 in place of 9999.
            short postazioni = 9999;
            if (!ClienteCorrente.LicenzaUsoRivenditore.IsNullOrZero())
                postazioni = ClienteCorrente.LicenzaUsoRivenditore!.Value;
            GestioneAnagrafica.Model.Anagrafica? a = GestioneAnagraficaProvider.GetAnagrafica(ClienteCorrente.IdAnagrafica!);
            // All non-empty numbers are joined with single spaces: telephone 1, then 2, 3, fax and
            // mobile. For example, "0101" plus a mobile "333" gives "0101 333".
            string telefono = a.NumeroTelefono1;
            if (!string.IsNullOrEmpty(a.NumeroTelefono2))
                telefono += " " + a.NumeroTelefono2;
            if (!string.IsNullOrEmpty(a.NumeroTelefono3))
                telefono += " " + a.NumeroTelefono3;
            if (!string.IsNullOrEmpty(a.NumeroFax))
                telefono += " " + a.NumeroFax;
            if (!string.IsNullOrEmpty(a.NumeroCellulare))
                telefono += " " + a.NumeroCellulare;

            // A false result shows an error and skips every later step: blocked status, per-module
            // sync, the yearly module list and reactivation.
            if (!ws.SincronizzaDatiClenti((int)ClienteCorrente.LicenzaUso!.Value,
                        a.RagionprineVane!,
                        (short)ClienteCorrente.NumeroPostazioni!,
                        ClienteCorrente.LoginSito!,
                        ClienteCorrente.PasswordSito!,
                        0,
                        postazioni,
                        telefono,
                        ClienteCorrente.swAssistenzaEstesa,
                        ClienteCorrente.swCloud,
                        0,
                        a.DescrizioneInterna,
                        ClienteCorrente.DataScadenzaContratto
                        ))
            {
                MessageBox.Show("Errore durante la fase di sincronizzazione dati del cliente", InfoGlobali.TitoloMessaggio);
                swtutto_ok = false;
            }
            if (swtutto_ok)
            {
                // Aggiorno lo stato del cliente
                LibreriaWS.WSInterventi.WSInterventiSoapClient wsinterventi = EndPoints.CreaIstanzaWSInterventi();
                // A null blocked flag is stored as false on the client before it is sent.
                if (ClienteCorrente.swAssistenzaBloccata == null)
                    ClienteCorrente.swAssistenzaBloccata = false;
                wsinterventi.ClienteBloccato(ClienteCorrente.swAssistenzaBloccata.Value, (int)ClienteCorrente.LicenzaUso);
                foreach (Moduli ml in ListaModuliCliente)
                {
                    // Modules with no expiry get December 31 of AnnoAttivazione. The date is
                    // written back to the module object before it is sent. The first failing
                    // module stops the loop and all later steps.
                    if (ml.DataScadenza.IsNullOrZero())
                        ml.DataScadenza = new DateTime(AnnoAttivazione, 12, 31);
                    if (!ws.SincronizzaDatiClentiModuli(
                        (int)ClienteCorrente.LicenzaUso.Value,
                        (int)ml.Id,
                        ml.DataScadenza.Value,
                        ml.Endpoint))
                    {
                        MessageBox.Show("Errore durante la fase di sincronizzazione dati modulo", InfoGlobali.TitoloMessaggio);
                        swtutto_ok = false;
                        break;
                    }
                }
            }
            // Aggiorno i moduli
            if (swtutto_ok)
            {
                // The array is sized to leave out the module with Id 57, which the loop below
                // skips. For example, five modules including Id 57 give an array of four.
                int num = ListaModuliAnno.Count;
                if (ListaModuliAnno.FirstOrDefault(x => x.Id == 57) != null)
                    num--;
                ModuliAnno[] m = new ModuliAnno[num];
                int i = 0;
                foreach (Moduli mla in ListaModuliAnno.Where(x => x.Id != 57))
                {
                    if (mla.DataScadenza.IsNullOrZero())
                        mla.DataScadenza = new DateTime(AnnoAttivazione, 12, 31);
                    m[i] = new ModuliAnno { IdModulo = mla.Id, Quantita = mla.Quantita, DataScadenza = mla.DataScadenza!.Value };
                    i++;
                }
                // The whole yearly list goes in one call, keyed by licence and AnnoAttivazione.
                ws.AggiornaModuliAnno((int)ClienteCorrente.LicenzaUso.Value, AnnoAttivazione, m);
            }
            // Aggiorno i dati di riattivazione per l'anno in corso
            if (swtutto_ok && swRiscaricaAttivazione)
            {
                ws.AggiornaRiattivazioneAnno((int)ClienteCorrente.LicenzaUso.Value, AnnoAttivazione);
            }
        }

        internal void RicalcolaAnni()
        {
            // No is the default button, and answering No stops the ricalcolo before anything runs.
            if (MessageBox.Show("Confermi il ricalcolo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // Creo la lista dei clienti da ricalcolare
            List<int> licenze = new List<int>();
            // Only clients with a non-null, non-zero licence count. With no current client, every
            // such client is included; otherwise only the current one is.
            foreach (Cliente c in LClienti.Where(x => x.LicenzaUso != null && x.LicenzaUso != 0))
            {
                if (ClienteCorrente == null || c.Id == ClienteCorrente.Id)
                    licenze.Add((int)c.LicenzaUso);
            }
            // Eseguo il ricalcolo
            provider.RicalcolaAnni(licenze);
            MessageBox.Show("Fine ricalcolo!");
        }

        internal void CaricaDatiFE()
        {
            WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
            ListaClientiFeCompleta = new ObservableCollection<LibreriaWS.WSAttivazioni.DatiClienteFE>(ws.LeggiDatiClientiFE());
            // Filters the fresh list by TipoAttivazione. The "NI" and "NA" cases treat null the
            // same as false, so records cleared by NonInviati or NonAttivati show up there again.
            switch (TipoAttivazione)
            {
                case "IN":
                    ListaClientiFe = new ObservableCollection<LibreriaWS.WSAttivazioni.DatiClienteFE>(ListaClientiFeCompleta.Where(x => x.swInviato == true));
                    break;
                case "NI":
                    ListaClientiFe = new ObservableCollection<LibreriaWS.WSAttivazioni.DatiClienteFE>(ListaClientiFeCompleta.Where(x => x.swInviato == false || x.swInviato == null));
                    break;
                case "AT":
                    ListaClientiFe = new ObservableCollection<LibreriaWS.WSAttivazioni.DatiClienteFE>(ListaClientiFeCompleta.Where(x => x.swAttivato == true));
                    break;
                case "NA":
                    ListaClientiFe = new ObservableCollection<LibreriaWS.WSAttivazioni.DatiClienteFE>(ListaClientiFeCompleta.Where(x => x.swAttivato == false || x.swAttivato == null));
                    break;
                default:
                    ListaClientiFe = new ObservableCollection<LibreriaWS.WSAttivazioni.DatiClienteFE>(ListaClientiFeCompleta);
                    break;
            }
        }

        /// <summary>
        /// Fills an Excel copy of the embedded DoceasyAttivazione.xls template with the filtered FE
        /// clients. Each client is flagged as sent on the web service. The sheet is saved under
        /// StampeExport on the shared server folder, and the saved file is then opened.
        /// </summary>
        internal void InviaXls()
        {
            if (ListaClientiFe.Count() == 0)
                return;
            Assembly m_assembly = GetType().Assembly;
            // The template is read as an embedded resource of this assembly, so the resource name
            // must match the project's namespace and folder.
            Stream ts = m_assembly.GetManifestResourceStream("Attivazioni.DocEasy.DoceasyAttivazione.xls");
            // Cartella di arrivo del file
            string pathsalvataggio = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\";
            if (!Directory.Exists(pathsalvataggio))
                Directory.CreateDirectory(pathsalvataggio);
            //  Cartella di copia temporanea
            string path = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\DNRCOPIETEMP\";
            if (!Directory.Exists(path))
                Directory.CreateDirectory(path);
            // Variabili di lavoro
            string ptipostampa = "DocEasy";
            // The temporary copy always has the same name, so each run overwrites the previous
            // one.
            string pcopia = path + ptipostampa + ".XLS";

            //Scrittura file di excel
            byte[] b = new byte[ts.Length];
            ts.Read(b, 0, b.Length);
            FileStream fs = new System.IO.FileStream(pcopia, System.IO.FileMode.Create);
            fs.Write(b, 0, b.Length);
            fs.Flush();
            fs.Close();

            // Apro il file di excel
            FunzioniExcel exl = new FunzioniExcel(pcopia);
            // Data rows start at row 2, one client per row, in columns A to L. Trim is called on
            // every field.
            int riga = 2;
            foreach (var p in ListaClientiFe)
            {
                exl.ScriviCella("A" + riga, p.RagionprineVane.Trim());
                exl.ScriviCella("B" + riga, p.PartitaIva.Trim());
                exl.ScriviCella("C" + riga, p.CodiceFiscale.Trim());
                exl.ScriviCella("D" + riga, p.Indirizzo.Trim());
                exl.ScriviCella("E" + riga, p.CAP.Trim());
                exl.ScriviCella("F" + riga, p.Localita.Trim());
                exl.ScriviCella("G" + riga, p.Provincia.Trim());
                exl.ScriviCella("H" + riga, p.EmailPec.Trim());
                exl.ScriviCella("I" + riga, p.CognomeNomeRappresentante.Trim());
                exl.ScriviCella("J" + riga, p.TelefonoRappresentante.Trim());
                exl.ScriviCella("K" + riga, p.CognomeNomeReferente.Trim());
                exl.ScriviCella("L" + riga, p.EmailReferente.Trim());
                riga++;
                // Each client is flagged and written back as soon as bridator row is filled, before the
                // file is saved.
                p.swInviato = true;
                WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
                int id = ws.PutDatiClienteFE(p);
            }
            // SaveAs runs only when SalvaFile returns a name.
            string nome = Varie.SalvaFile(pathsalvataggio, ptipostampa, "xls");
            if (nome != null)
                exl.SaveAs(nome);
            exl.Close();
            // The temporary copy is deleted after Excel is closed, whether or not the sheet was
            // saved.
            FileInfo file = new FileInfo(pcopia);
            file.Delete();
            Varie.ProcessStart(nome);
        }

        /// <summary>
        /// Marks every filtered client as activated and writes each record back with its own
        /// web-service client.
        /// </summary>
        internal void AttivaDocEasy()
        {
            if (ListaClientiFe.Count() == 0)
                return;
            // Attivo la procedura nel registro dati dei clienti
            foreach (DatiClienteFE p in ListaClientiFe)
            {
                p.swAttivato = true;
                WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
                int id = ws.PutDatiClienteFE(p);
            }
            MessageBox.Show("Attivazione completata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Sets swInviato to null rather than false on every filtered client and writes each back.
        /// </summary>
        internal void NonInviati()
        {
            if (ListaClientiFe.Count() == 0)
                return;
            // Rimuovo l'esportazione sul registro dati dei clienti
            foreach (DatiClienteFE p in ListaClientiFe)
            {
                p.swInviato = null;
                // The client is built from the generated endpoint configuration instead of
                // EndPoints.CreaIstanzaWSAttivazioni as elsewhere, so it uses whatever address
                // that configuration holds.
                var ws = new WSAttivazioniSoapClient(WSAttivazioniSoapClient.EndpointConfiguration.WSAttivazioniSoap);
                int id = ws.PutDatiClienteFE(p);
            }
            MessageBox.Show("Non inviati completata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Same as NonInviati but for swAttivato: each filtered client is set to null and written
        /// back.
        /// </summary>
        internal void NonAttivati()
        {
            if (ListaClientiFe.Count() == 0)
                return;
            // Rimuovo l'attivazione sul registro dati dei clienti
            foreach (DatiClienteFE p in ListaClientiFe)
            {
                p.swAttivato = null;
                var ws = new WSAttivazioniSoapClient(WSAttivazioniSoapClient.EndpointConfiguration.WSAttivazioniSoap);
                int id = ws.PutDatiClienteFE(p);
            }
            MessageBox.Show("Non attivati completata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        internal void CaricaDatiBlocchi()
        {
            // Loads block candidates into ListaRinnovo, using ImportoMinimo as the threshold.
            ListaRinnovo = provider.CaricaDatiBlocchi(ImportoMinimo);
        }

        /// <summary>
        /// Every row marked DaRinnovare is blocked twice: in the local database through the
        /// provider, then on the interventions web service.
        /// </summary>
        internal void BloccaClienti()
        {
            LibreriaWS.WSInterventi.WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            foreach (Rinnovo item in ListaRinnovo.Where(x => x.DaRinnovare))
            {
                provider.AggiornaBlocco(item.LicenzaUso);
                ws.ClienteBloccato(true, (int)item.LicenzaUso);
            }
        }
        internal void CaricaLicenzeDemo()
        {
            ListaLicenzeDemo = new ObservableCollection<LicenzeDemo>();
            LibreriaWS.WSInterventi.WSInterventiSoapClient ws = EndPoints.CreaIstanzaWSInterventi();
            // Leggo sul db le licenze sul webservice e le trasformo in oggetti utilizzabili dal DataGrid
            var ld = ws.GetLicenzeDemo();
            foreach (var item in ld)
            {
                LicenzeDemo lic = new LicenzeDemo();
                GestioneDB.CopiaProprieta<LibreriaWS.WSInterventi.LicenzeDemo, LicenzeDemo>(item, lic);
                ListaLicenzeDemo.Add(lic);
            }
            // The list is then rebuilt sorted by Id, highest first, and assigned again, which
            // raises one more change notification.
            ListaLicenzeDemo = new ObservableCollection<LicenzeDemo>(ListaLicenzeDemo.OrderByDescending(x => x.Id));
        }
        internal void AggiungiDemo()
        {
            // Opens the demo-licence dialog on a new empty record; ShowDialog blocks until it
            // closes, and the list is not reloaded here.
            WPFLicenzeDemo demo = new WPFLicenzeDemo(new LicenzeDemo());
            demo.ShowDialog();
        }
        internal void AggiornaDemo(LicenzeDemo item)
        {
            // Opens the same dialog on the chosen record itself, not on a copy made here.
            WPFLicenzeDemo demo = new WPFLicenzeDemo(item);
            demo.ShowDialog();
        }
        internal void CaricaDatiTravasi()
        {
            // Replaces ListaTravasi with the provider's rows for the three filters, so any
            // Selezione marks are lost.
            ListaTravasi = provider.CaricaTravasiCentroPaghe(LicenzaUsoFiltro, DatabaseFiltro, swPassati);
        }
        /// <summary>
        /// Sends only transfers that are selected and have no update timestamp yet. Each one is
        /// marked in the database right after bridator insert, so running this again does not send it
        /// twice.
        /// </summary>
        internal void AggiornaTravasi()
        {
            WSAttivazioniSoapClient ws = EndPoints.CreaIstanzaWSAttivazioni();
            // Invio al web i travasi selezionati non ancora aggiornati
            foreach (TravasiCentroPaghe item in ListaTravasi.Where(x => x.Selezione && x.DataOraAggiornamento.IsNullOrZero()))
            {
                LicenzePagheTravasi travaso = new LicenzePagheTravasi();
                travaso.LicenzaUso = item.LicenzaUso;
                travaso.NomeDatabase = item.NomeDatabase;
                travaso.CodiceAzienda = item.CodiceAzienda;
                travaso.Mese = item.Mese;
                travaso.Anno = item.Anno;
                ws.InsertLicenzePagheTravasi(travaso);
                provider.AggiornaTravasiCentroPaghe(item.Id);
            }
        }
    }
}
