/*
 * A WPF dialog that walks the top-level nodes of a tree supplied by the caller. For each ticked
 * company node with file nodes below it, it zips the ticked files and mails the archive to the
 * company's registry address and optionally to its tax adviser. The constructor binds the window
 * to itself and sets the sending account, default texts and copy switches. btnInvia_Click does the
 * per-company work and writes one line per send attempt to a temporary text file, which it opens
 * at the end. CheckFilesTrovati and PrendiFigli recurse through a node's descendants to detect
 * file nodes and collect their paths, and successful sends become Memorandum entries when a
 * technician is logged in.
 */
using Controlli;
using GestoreStampe.Model;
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
    /// Interaction logic for WPFInvioEmailAziende.xaml
    /// </summary>
    public partial class WPFInvioEmailAziende : Window, INotifyPropertyChanged
    {
        /// <summary>
        /// Supplies the company list, the year and month filters and the per-company zip passwords.
        /// </summary>
        private GestoreStampeVVM model;

        /// <summary>
        /// Tree whose TreeViewItem Tag holds an Elemento. Top-level company nodes carry a
        /// description beginning "Azienda " followed by a four-digit code.
        /// </summary>
        public Controlli.TreeView treeView1 { get; set; }

        private string destinatario;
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

        private string nomefileallegati;
        /// <summary>
        /// Leading part of each zip file name; the constructor sets it to "FilesAllegati".
        /// </summary>
        public string NomeFileAllegati
        {
            get => nomefileallegati;
            set { nomefileallegati = value; OnPropertyChanged("NomeFileAllegati"); }
        }

        public event PropertyChangedEventHandler PropertyChanged;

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

        private bool swcopiacliente;
        public bool swCopiaCliente
        {
            get => swcopiacliente;
            set { swcopiacliente = value; OnPropertyChanged("swCopiaCliente"); }
        }

        /// <summary>
        /// Builds one zip per ticked company node in treeView1 and mails it to the company's
        /// registry address and, optionally, to bridator tax adviser.
        /// </summary>
        public WPFInvioEmailAziende(GestoreStampeVVM model, Controlli.TreeView treeview1)
        {
            InitializeComponent();

            this.model = model;
            this.treeView1 = treeview1;

            NomeFileAllegati = "FilesAllegati";

            DataContext = this;

            // Sender account: the one matching the technician's email ignoring case, else the
            // default, else the first, else null (which blocks sending).
            ListaAccount = LeggiAccounts();
            string emailtecnico = LeggiEmailTecnico();
            if (!string.IsNullOrEmpty(emailtecnico))
                AccountSelezionato = ListaAccount.FirstOrDefault(x => x.IndirizzoEmail.ToLower() == emailtecnico.ToLower());

            if (AccountSelezionato == null)
                AccountSelezionato = ListaAccount.FirstOrDefault(x => x.Predefinito == true);
            if (AccountSelezionato == null)
                AccountSelezionato = ListaAccount.FirstOrDefault();

            Destinatario = string.Empty;
            Oggetto = "Invio files";
            Corpo = "Invio files";

            // The client copy starts on; the adviser and CC copies also start on only under
            // licence "21".
            swCopiaCliente = true;

            if (InfoGlobali.LicenzaUso == "21")
            {
                swCopiaCC = true;
                swCopiaFisc = true;
            }
        }

        /// <summary>
        /// Requires an account, a subject and a body; otherwise it returns leaving the window open
        /// and no log is created.
        /// </summary>
        private void btnInvia_Click(object sender, RoutedEventArgs e)
        {
            if (AccountSelezionato == null || string.IsNullOrEmpty(Oggetto) || string.IsNullOrEmpty(Corpo))
                return;

            // The temporary name's ".tmp" becomes ".txt", and the StreamWriter creates that file
            // to hold the send log.
            string nomefilemail = System.IO.Path.GetTempFileName().Replace(".tmp", ".txt");
            var spLog = new System.IO.StreamWriter(nomefilemail);

            // Only top-level nodes are examined here; their descendants are reached through the
            // recursive helpers.
            foreach (TreeViewItem viewItem in treeView1.Items)
            {
                Elemento e1 = viewItem.Tag as Elemento;
                if (e1.Selezionato == true && e1.Descrizione.StartsWith("Azienda "))
                {
                    bool swtrovati = false;
                    CheckFilesTrovati(viewItem, ref swtrovati);

                    if (swtrovati)
                    {
                        bool swemail = false;
                        // The code is read from the four characters after "Azienda ", e.g.
                        // "Azienda 0042 - X" gives "0042", which becomes 42. Convert.ToInt32
                        // throws if those characters are not digits.
                        GestioneAnagrafica.Model.Aziende azienda = model.ListaAziende.FirstOrDefault(x => x.Codice == Convert.ToInt32(e1.Descrizione.Substring(8, 4)));
                        if (azienda != null)
                        {
                            Anagrafica a = GestioneAnagraficaProvider.GetAnagrafica(azienda.IdAnagrafica);
                            // A company without a registry address is skipped entirely, so it gets
                            // no adviser copy either.
                            if (!string.IsNullOrEmpty(a.IndirizzoEmail))
                            {
                                Destinatario = a.IndirizzoEmail;
                                swemail = true;
                            }
                        }

                        if (swemail)
                        {
                            string percorsobase = @"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport";
                            string nomefilezip = percorsobase + "\\Azienda " + azienda.Codice.ToString("0000");
                            // A year and optional month subfolder is appended when either filter
                            // is set, with the month glued to the year. For example, month 3 adds
                            // "03" after the four-digit year, giving ...\Azienda 0042\YYYY03\.
                            if (!model.AnnoFiltro.IsNullOrZero() || !model.MeseFiltro.IsNullOrZero())
                            {
                                nomefilezip += "\\" + model.AnnoFiltro.Value.ToString("0000");
                                if (!model.MeseFiltro.IsNullOrZero())
                                    nomefilezip += model.MeseFiltro.Value.ToString("00");
                            }
                            // Double quotes in the company name become apostrophes because Windows
                            // file names cannot contain a quote.
                            string mycollate = "\"";
                            nomefilezip += "\\" + NomeFileAllegati + " - " + azienda.Codice.ToString("0000") + " - " + azienda.RagionprineVane.Replace(mycollate, "'") + ".zip";

                            System.Collections.ArrayList array = new System.Collections.ArrayList();
                            // Collects the full paths of ticked file nodes at any depth under the
                            // company node.
                            PrendiFigli(viewItem, array);

                            // When the company has a zip password, the user decides whether to use
                            // it; answering No zips without one.
                            string password = model.GetPasswordzip(azienda.Id);
                            if (!string.IsNullOrEmpty(password))
                            {
                                var r = MessageBox.Show("Vuoi proteggere lo zip con la password?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                                if (r == MessageBoxResult.No) password = null;
                            }
                            // The archive is written before mailing, and this method does not
                            // delete it afterwards.
                            Zip.ZipFiles(nomefilezip, array, password);

                            StringBuilder dest = new StringBuilder();
                            dest.Append(Destinatario);

                            if (swCopiaCliente)
                            {
                                // The client mail carries the CC switch unchanged.
                                if (SendEmail(dest, Oggetto, Corpo, nomefilezip, AccountSelezionato.Id, false, swCopiaCC))
                                {
                                    spLog.WriteLine("Invio copia cliente dell'azienda " + azienda.Codice + " all'indirizzo " + Destinatario + " avvenuto con successo!");

                                    if (InfoGlobali.TecnicoUtente != null)
                                    {
                                        Memorandum m = new Memorandum();
                                        m.IdTecnico = InfoGlobali.TecnicoUtente.Value;
                                        m.ListaDestinatari.Add(new Memorandumdestinatari() { IndirizzoEmail = Destinatario });
                                        m.Oggetto = Oggetto;
                                        m.Corpo = Corpo;
                                        m.Allegati = nomefilezip;
                                        m.Tipo = "E";
                                        m.DataOraRegistrazione = DateTime.Now;
                                        Libreria.Comunicazioni.Comunicazioni.AggiornaMemorandum(m);
                                    }
                                }
                                else
                                {
                                    spLog.WriteLine("Invio copia cliente dell'azienda " + azienda.Codice + " all'indirizzo " + Destinatario + ". ERRORE!");
                                }

                                // A one-second pause follows each send attempt, successful or not.
                                System.Threading.Thread.Sleep(1000);
                            }

                            if (swCopiaFisc && !string.IsNullOrEmpty(azienda.EmailFiscalista))
                            {
                                dest = new StringBuilder();
                                Destinatario = azienda.EmailFiscalista;
                                dest.Append(Destinatario);

                                bool swCopiaCC2 = false;
                                // CC goes on the adviser mail only when the client copy is off.
                                // For example, with CC and both copies on, only the client mail
                                // has CC true.
                                if (swCopiaFisc && swCopiaCC && !swCopiaCliente)
                                {
                                    swCopiaCC2 = true;
                                }

                                if (SendEmail(dest, Oggetto, Corpo, nomefilezip, AccountSelezionato.Id, false, swCopiaCC2))
                                {
                                    spLog.WriteLine("Invio copia fiscalista dell'azienda " + azienda.Codice + " all'indirizzo " + Destinatario + " avvenuto con successo!");

                                    if (InfoGlobali.TecnicoUtente != null)
                                    {
                                        Memorandum m = new Memorandum();
                                        m.IdTecnico = InfoGlobali.TecnicoUtente.Value;
                                        m.ListaDestinatari.Add(new Memorandumdestinatari() { IndirizzoEmail = Destinatario });
                                        m.Oggetto = Oggetto;
                                        m.Corpo = Corpo;
                                        m.Allegati = nomefilezip;
                                        m.Tipo = "E";
                                        m.DataOraRegistrazione = DateTime.Now;
                                        Libreria.Comunicazioni.Comunicazioni.AggiornaMemorandum(m);
                                    }
                                }
                                else
                                {
                                    spLog.WriteLine("Invio copia fiscalista dell'azienda " + azienda.Codice + " all'indirizzo " + Destinatario + ". ERRORE!");
                                }

                                System.Threading.Thread.Sleep(1000);
                            }
                        }
                    }
                }
            }

            // Closing flushes the log to disk before it is opened for the user.
            spLog.Close();

            Varie.ProcessStart(nomefilemail);

            DialogResult = true;
            Close();
        }

        /// <summary>
        /// Depth-first search that sets the flag on the first node of type "F", ticked or not. The
        /// return exits only the current level, so outer loops keep iterating, but the flag is
        /// never reset to false.
        /// </summary>
        private void CheckFilesTrovati(TreeViewItem mi, ref bool swtrovati)
        {
            if (mi != null && mi.HasItems)
            {
                foreach (TreeViewItem m in mi.Items)
                {
                    Elemento e = m.Tag as Elemento;
                    if (e.Tipo == "F")
                    {
                        swtrovati = true;
                        return;
                    }
                    CheckFilesTrovati(m, ref swtrovati);
                }
            }
        }

        /// <summary>
        /// Adds every ticked node of type "F" and recurses into all children, including unticked
        /// folders, so a ticked file under an unticked folder is still included.
        /// </summary>
        private void PrendiFigli(TreeViewItem mi, System.Collections.ArrayList lista)
        {
            if (mi != null && mi.HasItems)
            {
                foreach (TreeViewItem m in mi.Items)
                {
                    Elemento e = m.Tag as Elemento;
                    if (e.Selezionato == true && e.Tipo == "F")
                        lista.Add(e.DescrizioneCompleta);

                    PrendiFigli(m, lista);
                }
            }
        }
    }
}
