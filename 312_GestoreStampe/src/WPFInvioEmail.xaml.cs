/*
 * A WPF dialog that mails a file either to one typed recipient or to each company ticked in the
 * view model's selection list, optionally adding that company's tax adviser. Both constructors
 * bind the window to itself and call Impostazione, which picks the sending account and resets
 * recipient, subject and body. The send button checks those bound properties and calls SendEmail
 * once per recipient. When a technician is logged in, each successful send is also recorded as a
 * Memorandum through AggiornaMemorandum. Once the checks pass, the dialog closes with DialogResult
 * true whatever the send results were.
 */
using Controlli;
using GestoreStampe.VVModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Comunicazioni;
using static Libreria.Email;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Text;
using System.Windows;
using System.Windows.Controls;

namespace GestoreStampe
{
    /// <summary>
    /// Interaction logic for WPFInvioEmail.xaml
    /// </summary>
    public partial class WPFInvioEmail : Window, INotifyPropertyChanged
    {
        /// <summary>
        /// View model shared with the caller; the selected-companies mode reads
        /// ListaAziendeSelezionate and NomeFileAllegati from it.
        /// </summary>
        private GestoreStampeVVM model;

        /// <summary>
        /// Attachment path handed to SendEmail. In the selected-companies mode it is overwritten
        /// for every company, so after the loop it holds the last company's resolved path or null.
        /// </summary>
        public string allegato { get; set; }
        private string destinatario;
        /// <summary>
        /// Bound recipient address. The per-company loop reassigns it to each client and adviser
        /// address, so every SendEmail call and memorandum sees the address currently being mailed.
        /// </summary>
        public string Destinatario
        {
            get => destinatario;
            set
            { destinatario = value; OnPropertyChanged("Destinatario"); }
        }

        private ObservableCollection<AccountUtente> listaaccount;
        public ObservableCollection<AccountUtente> ListaAccount
        {
            get => listaaccount;
            set { listaaccount = value; OnPropertyChanged("ListaAccount"); }
        }

        private AccountUtente accountselezionato;
        public AccountUtente AccountSelezionato
        {
            get => accountselezionato;
            set { accountselezionato = value; OnPropertyChanged("AccountSelezionato"); }
        }

        private string oggetto;
        public string Oggetto
        {
            get => oggetto;
            set { oggetto = value; OnPropertyChanged("Oggetto"); }
        }

        private string corpo;
        public string Corpo
        {
            get => corpo;
            set { corpo = value; OnPropertyChanged("Corpo"); }
        }

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Each property passes its own name explicitly; CallerMemberName only fills the name when
        /// a caller omits it.
        /// </summary>
        public void OnPropertyChanged([CallerMemberName] string propertyName = null)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        private string directoryformulario;
        public string DirectoryFormulario
        {
            get => directoryformulario;
            set { directoryformulario = value; OnPropertyChanged("DirectoryFormulario"); }
        }

        private bool swcopiacc;
        public bool swCopiaCC
        {
            get => swcopiacc;
            set { swcopiacc = value; OnPropertyChanged("swCopiaCC"); }
        }

        private bool swcopiafisc;
        public bool swCopiaFisc
        {
            get => swcopiafisc;
            set { swcopiafisc = value; OnPropertyChanged("swCopiaFisc"); }
        }

        /// <summary>
        /// Starts true so the client copy is sent unless the user unticks it.
        /// </summary>
        private bool swcopiacliente = true;
        public bool swCopiaCliente
        {
            get => swcopiacliente;
            set { swcopiacliente = value; OnPropertyChanged("swCopiaCliente"); }
        }
        /// <summary>
        /// Chooses the sending mode and is set only by the second constructor. True means loop over
        /// the selected companies instead of using the typed recipient. It raises no change
        /// notification.
        /// </summary>
        public bool swinvioaziendeselezionate { get; set; }

        /// <summary>
        /// Single-recipient mode with an explicit attachment path. When the model has a company
        /// filter, the recipient is prefilled from that company's registry record.
        /// </summary>
        public WPFInvioEmail(GestoreStampeVVM model, string allegato)
        {
            InitializeComponent();

            this.model = model;
            this.allegato = allegato;

            DataContext = this;

            swCopiaCliente = true;
            Impostazione();
            if (model.AziendaFiltro != null)
            {
                Anagrafica a = GestioneAnagraficaProvider.GetAnagrafica(model.AziendaFiltro.IdAnagrafica);
                // An empty registry address leaves the recipient blank, so the user must type one
                // or the send button returns without doing anything.
                if (!string.IsNullOrEmpty(a.IndirizzoEmail)) Destinatario = a.IndirizzoEmail;
            }
        }

        /// <summary>
        /// Selected-companies mode: the attachment name comes from the model, and the recipient
        /// label and box are hidden because addresses come from each company.
        /// </summary>
        public WPFInvioEmail(GestoreStampeVVM model, bool swinvioaziendeselezionate)
        {
            InitializeComponent();

            this.model = model;
            this.allegato = model.NomeFileAllegati;

            DataContext = this;

            this.swinvioaziendeselezionate = swinvioaziendeselezionate;
            lblDestinatario.Visibility = Visibility.Collapsed;
            txtDestinatario.Visibility = Visibility.Collapsed;

            Impostazione();
        }

        /// <summary>
        /// Account choice falls through three steps: the account whose address matches the
        /// technician's email ignoring case, else the one marked Predefinito, else the first. For
        /// example, with accounts a@x (default) and T@Y and technician email t@y, T@Y is chosen. An
        /// empty list leaves the selection null, and sending then does nothing.
        /// </summary>
        private void Impostazione()
        {
            ListaAccount = LeggiAccounts();
            string emailtecnico = LeggiEmailTecnico();
            if (!string.IsNullOrEmpty(emailtecnico))
                AccountSelezionato = ListaAccount.FirstOrDefault(x => x.IndirizzoEmail.ToLower() == emailtecnico.ToLower());
            if (AccountSelezionato == null)
                AccountSelezionato = ListaAccount.FirstOrDefault(x => x.Predefinito == true);
            if (AccountSelezionato == null)
                AccountSelezionato = ListaAccount.FirstOrDefault();

            // Clears any recipient set earlier, so the first constructor must assign bridator prefill
            // after this call.
            Destinatario = string.Empty;
            Oggetto = "";
            Corpo = "";

            // With this licence value, the CC and tax-adviser copies start switched on.
            if (InfoGlobali.LicenzaUso == "21")
            {
                swCopiaCC = true;
                swCopiaFisc = true;
            }
        }

        /// <summary>
        /// Returns with the window still open when account, subject or body is missing, or when
        /// single mode has no recipient.
        /// </summary>
        private void btnInvia_Click(object sender, RoutedEventArgs e)
        {
            if (AccountSelezionato == null || string.IsNullOrEmpty(Oggetto) || string.IsNullOrEmpty(Corpo))
                return;
            if (!(swinvioaziendeselezionate) && string.IsNullOrEmpty(Destinatario))
                return;

            StringBuilder dest;

            if (!swinvioaziendeselezionate)
            {
                dest = new StringBuilder();
                dest.Append(Destinatario);

                // In single mode an unticked client copy sends nothing, and swCopiaFisc is not
                // consulted in this branch.
                if (swCopiaCliente)
                {
                    // The CC switch is passed through unchanged as SendEmail's last argument.
                    if (SendEmail(dest, Oggetto, Corpo, allegato, AccountSelezionato.Id, false, swCopiaCC))
                    {
                        if (InfoGlobali.TecnicoUtente != null)
                        {
                            // The memorandum stores the mail as type "E", stamped with the local
                            // time of the send.
                            Memorandum m = new Memorandum();
                            m.IdTecnico = InfoGlobali.TecnicoUtente.Value;
                            m.ListaDestinatari.Add(new Memorandumdestinatari() { IndirizzoEmail = Destinatario});
                            m.Oggetto = Oggetto;
                            m.Corpo = Corpo;
                            m.Allegati = allegato;
                            m.Tipo = "E";
                            m.DataOraRegistrazione = DateTime.Now;
                            Libreria.Comunicazioni.Comunicazioni.AggiornaMemorandum(m);
                        }
                    }
                }
            }
            else
            {
                //invio ad aziende selezionate (cliente e/o fiscalista)
                string log = string.Empty;

                // Only companies whose Selezione flag is true are mailed.
                foreach (GestoreStampe.Model.Aziende azienda in model.ListaAziendeSelezionate.Where(x => x.Selezione))
                {
                    dest = new StringBuilder();
                    Destinatario = azienda.Email;
                    dest.Append(Destinatario);

                    // Cleared for each company so that a missing file is not replaced by the
                    // previous company's attachment.
                    allegato = null;

                    if (!string.IsNullOrEmpty(model.NomeFileAllegati))
                    {
                        // The stored name is tried as a path first. Otherwise it is looked up in
                        // the company's export folder, e.g. code 7 gives
                        // \\server\share\StampeExport\Azienda 0007\name. If neither file exists,
                        // the mail goes out with a null attachment.
                        if (System.IO.File.Exists(model.NomeFileAllegati))
                            allegato = model.NomeFileAllegati;
                        else
                        {
                            string path = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport\\Azienda " + azienda.Codice.ToString("0000") + "\\" + model.NomeFileAllegati;
                            if (System.IO.File.Exists(path))
                                allegato = path;
                        }
                    }

                    if (swCopiaCliente)
                    {
                        if (SendEmail(dest, Oggetto, Corpo, allegato, AccountSelezionato.Id, false, swCopiaCC))
                        {
                            log += "Invio a " + Destinatario;

                            if (InfoGlobali.TecnicoUtente != null)
                            {
                                Memorandum m = new Memorandum();
                                m.IdTecnico = InfoGlobali.TecnicoUtente.Value;
                                m.ListaDestinatari.Add(new Memorandumdestinatari() { IndirizzoEmail = Destinatario });
                                m.Oggetto = Oggetto;
                                m.Corpo = Corpo;
                                m.Allegati = allegato;
                                m.Tipo = "E";
                                m.DataOraRegistrazione = DateTime.Now;
                                Libreria.Comunicazioni.Comunicazioni.AggiornaMemorandum(m);
                            }
                        }
                        else
                        {
                            log += "Mancato invio a " + Destinatario;
                        }
                    }

                    // The adviser copy is independent of the client copy and needs both the switch
                    // and a non-empty adviser address.
                    if (swCopiaFisc && !string.IsNullOrEmpty(azienda.EmailFiscalista))
                    {
                        dest = new StringBuilder();
                        Destinatario = azienda.EmailFiscalista;
                        dest.Append(Destinatario);

                        bool swCopiaCC2 = false;
                        // CC goes on the adviser mail only when no client mail is sent. For
                        // example, with CC, client and adviser all on, the client mail gets CC
                        // true and the adviser mail false; with the client copy off, the adviser
                        // mail gets CC true.
                        if (swCopiaFisc && swCopiaCC && !swCopiaCliente)
                        {
                            swCopiaCC2 = true;
                        }

                        if (SendEmail(dest, Oggetto, Corpo, allegato, AccountSelezionato.Id, false, swCopiaCC2))
                        {
                            log += "Invio a " + Destinatario;

                            if (InfoGlobali.TecnicoUtente != null)
                            {
                                Memorandum m = new Memorandum();
                                m.IdTecnico = InfoGlobali.TecnicoUtente.Value;
                                m.ListaDestinatari.Add(new Memorandumdestinatari() { IndirizzoEmail = Destinatario });
                                m.Oggetto = Oggetto;
                                m.Corpo = Corpo;
                                m.Allegati = allegato;
                                m.Tipo = "E";
                                m.DataOraRegistrazione = DateTime.Now;
                                Libreria.Comunicazioni.Comunicazioni.AggiornaMemorandum(m);
                            }
                        }
                        else
                        {
                            log += "Mancato invio a " + Destinatario;
                        }
                    }
                }
            }

            // Reached after every send attempt whatever the results, so the caller sees true even
            // when some or all sends failed.
            DialogResult = true;
            Close();
        }
    }
}
