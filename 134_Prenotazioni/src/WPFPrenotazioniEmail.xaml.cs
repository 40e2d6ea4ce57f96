/*
 * Lets the user compose and send the e-mail for the current booking (model.ItemCorrente), then
 * closes with DialogResult true after a send, copy or save. The constructor picks a sender account
 * and an e-mail type; assigning TipoEmailSelezionato runs ElaboraTesto, which loads that type's
 * XML template through the model, fills Oggetto and Corpo with placeholders resolved, and shows
 * either the plain text box or the web browser preview. btnInvia_Click can attach a preconto PDF,
 * sends through the static SendEmail and, if a technician is logged in, stores the sent message as
 * a Memorandum. The other two buttons copy the body to the clipboard or write it to a text file.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Comunicazioni;
using static Libreria.Email;
using Libreria.GestioneTabelle;
using Prenotazioni.VVModel;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for WPFPrenotazioniEmail.xaml
    /// </summary>
    public partial class WPFPrenotazioniEmail : Window
    {
        /// <summary>
        /// The window is bridator own DataContext. Each setter below raises PropertyChanged with the
        /// property name as a string, so renaming a property means changing that string too.
        /// </summary>
        private PrenotazioniVVM model;
        private string destinatario;
        private ObservableCollection<AccountUtente> listaaccount;
        private AccountUtente accountselezionato;
        private ObservableCollection<Tabelle> listatipiemail;
        private Tabelle tipoemailselezionato;
        private string oggetto;
        private string corpo;
        private bool swpreconto;
        private bool swqrcode;
        private bool swhtml;
        private string nomehtml;
        /// <summary>
        /// Image names taken from the Name attribute of the template's Immagine elements, passed to
        /// SendEmail only for HTML mail. It is reset to null only in the HTML branch of
        /// ElaboraTesto, so the text branch keeps the previous value.
        /// </summary>
        private List<string> immagini;

        public string Destinatario
        {
            get
            {
                return destinatario;
            }
            set
            {
                destinatario = value;
                OnPropertyChanged("Destinatario");
            }
        }

        public ObservableCollection<AccountUtente> ListaAccount
        {
            get
            {
                return listaaccount;
            }
            set
            {
                listaaccount = value;
                OnPropertyChanged("ListaAccount");
            }
        }

        public AccountUtente AccountSelezionato
        {
            get
            {
                return accountselezionato;
            }
            set
            {
                accountselezionato = value;
                OnPropertyChanged("AccountSelezionato");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiEmail
        {
            get
            {
                return listatipiemail;
            }
            set
            {
                listatipiemail = value;
                OnPropertyChanged("ListaTipiEmail");
            }
        }

        public Tabelle TipoEmailSelezionato
        {
            get
            {
                return tipoemailselezionato;
            }
            set
            {
                tipoemailselezionato = value;
                OnPropertyChanged("TipoEmailSelezionato");
                // Every assignment reloads the template, even with the same value, and overwrites
                // Oggetto and Corpo with the freshly converted text.
                ElaboraTesto();
            }
        }

        public string Oggetto
        {
            get
            {
                return oggetto;
            }
            set
            {
                oggetto = value;
                OnPropertyChanged("Oggetto");
            }
        }

        public string Corpo
        {
            get
            {
                return corpo;
            }
            set
            {
                corpo = value;
                OnPropertyChanged("Corpo");
            }
        }

        public bool swPreconto
        {
            get
            {
                return swpreconto;
            }
            set
            {
                swpreconto = value;
                OnPropertyChanged("swPreconto");
            }
        }

        public bool swQRCode
        {
            get
            {
                return swqrcode;
            }
            set
            {
                swqrcode = value;
                OnPropertyChanged("swQRCode");
            }
        }

        public bool swHtml
        {
            get
            {
                return swhtml;
            }
            set
            {
                swhtml = value;
                OnPropertyChanged("swHtml");
            }
        }

        public string NomeHtml
        {
            get
            {
                return nomehtml;
            }
            set
            {
                nomehtml = value;
                OnPropertyChanged("NomeHtml");
            }
        }

        public List<string> Immagini
        {
            get
            {
                return immagini;
            }
            set
            {
                immagini = value;
                OnPropertyChanged("Immagini");
            }
        }

        public event PropertyChangedEventHandler PropertyChanged;
        public void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Elabora l'email selezionata per la prenotazione corrente
        /// </summary>
        private void ElaboraTesto()
        {
            string filecorpo = null;

            // With no type chosen, for example an empty ListaTipiEmail, Oggetto and Corpo keep
            // their previous values.
            if (TipoEmailSelezionato == null) return;

            // The template XML must contain an Oggetto element. Bridator placeholders are filled by
            // ConvertiTestoEmail.
            var xdoc = model.CaricaEmail(TipoEmailSelezionato, out filecorpo);

            var xelOggetto = xdoc.Descendants().FirstOrDefault(x => x.Name.LocalName == "Oggetto");
            string testooggetto = xelOggetto.Value;
            Oggetto = model.ConvertiTestoEmail(testooggetto);
            txtOggetto.Text = Oggetto;

            // verifica se è html
            if (xdoc.Descendants().FirstOrDefault(x => x.Name.LocalName == "isHtml") != null && xdoc.Descendants().FirstOrDefault(x => x.Name.LocalName == "isHtml").Value == "S")
            {
                // A missing filecorpo gives an empty body rather than null, so ConvertiTestoEmail
                // and File.WriteAllText below receive a string.
                swHtml = true;
                Corpo = filecorpo;
                if (Corpo is null) Corpo = string.Empty;
                Immagini = null;

                // elenco immagini dell'html
                if (xdoc.Descendants().FirstOrDefault(x => x.Name.LocalName == "Immagini") != null)
                {
                    // The search covers every descendant, not only the children of Immagini, so
                    // any Immagine element counts once an Immagini element exists; elements
                    // without a Name attribute are skipped.
                    var immaginiemail = xdoc.Descendants().Where(x => x.Name.LocalName == "Immagine");
                    Immagini = new List<string>();
                    foreach (var immagine in immaginiemail)
                    {
                        var attributo = immagine.Attributes().FirstOrDefault(x => x.Name == "Name");
                        if (attributo != null) Immagini.Add(attributo.Value);
                    }
                }

                Corpo = model.ConvertiTestoEmail(Corpo);
                // scrive un file temporano
                string nomefiletemporaneo = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\ZenrelorCopietemp\Email" + model.ItemCorrente.Progressivo.ToString() + @".html";
                File.WriteAllText(nomefiletemporaneo, Corpo);

                // mostra il controllo html
                txtCorpo.Visibility = Visibility.Hidden;
                wbNote.Visibility = Visibility.Visible;
                // The browser shows the converted HTML from the file just written, not the
                // template.
                wbNote.Navigate(new System.Uri(nomefiletemporaneo));
            }
            else
            {
                swHtml = false;

                // mostra il controllo txt
                txtCorpo.Visibility = Visibility.Visible;
                wbNote.Visibility = Visibility.Hidden;

                // In text mode a missing Corpo element throws here, just like a missing Oggetto
                // above.
                var xelCorpo = xdoc.Descendants().FirstOrDefault(x => x.Name.LocalName == "Corpo");
                string testocorpo = xelCorpo.Value;
                Corpo = testocorpo;
                Corpo = model.ConvertiTestoEmail(Corpo);

                txtCorpo.Text = Corpo;
            }
        }

        public WPFPrenotazioniEmail(PrenotazioniVVM model)
        {
            InitializeComponent();

            // model must be set before TipoEmailSelezionato is assigned below, because bridator setter
            // loads the template through model. InitializeComponent must run first as well, since
            // that loading writes to the controls.
            this.model = model;
            DataContext = this;

            // caricamento degli account email, con preferenza per quello del tecnico
            ListaAccount = LeggiAccounts();
            string emailtecnico = LeggiEmailTecnico();
            if (!string.IsNullOrEmpty(emailtecnico)) AccountSelezionato = ListaAccount.FirstOrDefault(x => x.IndirizzoEmail.ToLower() == emailtecnico.ToLower());
            // Falls back to the first account flagged Predefinito, then to the first account at
            // all; with an empty list AccountSelezionato stays null and btnInvia_Click does
            // nothing.
            if (AccountSelezionato == null) AccountSelezionato = ListaAccount.FirstOrDefault(x => x.Predefinito.HasValue && x.Predefinito.GetValueOrDefault());
            if (AccountSelezionato == null) AccountSelezionato = ListaAccount.FirstOrDefault();


            // caricamento dei tipi di email
            ListaTipiEmail = model.CaricaTipiEmail();
            // This assignment runs ElaboraTesto, which fills Oggetto and Corpo; codes are compared
            // in lower case.
            TipoEmailSelezionato = ListaTipiEmail.FirstOrDefault(x => x.Codice.ToLower() == "confermaprenotazione");
            if (TipoEmailSelezionato == null) TipoEmailSelezionato = ListaTipiEmail.FirstOrDefault();
            Destinatario = string.Empty;
            // Fallback subject for when no template was loaded or its subject converted to an
            // empty string.
            if (string.IsNullOrEmpty(Oggetto)) Oggetto = "Conferma prenotazione nr. " + model.ItemCorrente.Progressivo.ToString();
            // popola l'email in base a clifor o anagrafica
            if (!model.ItemCorrente.IdClifor.IsNullOrZero())
            {

                Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(model.ItemCorrente.Clifor.IdAnagrafica);
                if (!string.IsNullOrEmpty(anagrafica.IndirizzoEmail)) Destinatario = anagrafica.IndirizzoEmail;
            }
            // Checked after the clifor, so when both are set the booking's own anagrafica address
            // wins, but only when it is not empty.
            if (!model.ItemCorrente.IdAnagrafica.IsNullOrZero())
            {
                Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica((int)model.ItemCorrente.IdAnagrafica);
                if (!string.IsNullOrEmpty(anagrafica.IndirizzoEmail)) Destinatario = anagrafica.IndirizzoEmail;
            }

            cbQRCode.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Invia l'email al cliente
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnInvia_Click(object sender, RoutedEventArgs e)
        {
            // Any missing field makes the click silently do nothing.
            if (AccountSelezionato is null || string.IsNullOrEmpty(Destinatario) || string.IsNullOrEmpty(Oggetto) || string.IsNullOrEmpty(Corpo)) return;

            StringBuilder destinatari = new StringBuilder();
            destinatari.Append(Destinatario);

            string allegati = string.Empty;
            string nomefileqr = string.Empty;
            if (swPreconto)
            {
                // allegati stays empty when swPreconto is off, so no attachment is passed;
                // otherwise, with Progressivo 42, it points to Preconto42.PDF in the shared
                // Allegati folder, created if absent.
                allegati = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Allegati";
                if (!Directory.Exists(allegati)) Directory.CreateDirectory(allegati);
                allegati = allegati + @"\Preconto" + model.ItemCorrente.Progressivo.ToString() + ".PDF";
                // swStampaPDF is raised only around the Preconto call and lowered right after it.
                model.swStampaPDF = true;
                model.Preconto();
                model.swStampaPDF = false;
            }
            // The HTML overload also passes NomeHtml and the image names gathered by ElaboraTesto.
            bool esito = false;
            if (!swHtml)
                esito = SendEmail(destinatari, Oggetto, Corpo, allegati, AccountSelezionato.Id);
            else
                esito = SendEmail(destinatari, Oggetto, Corpo, allegati, AccountSelezionato.Id, false, false, NomeHtml, Immagini);
            // After a failed send the window stays open with bridator content.
            if (esito)
            {
                // Dopo aver inviato l'email la salva nel sistema
                if (InfoGlobali.TecnicoUtente.HasValue)
                {
                    // The saved record has one recipient, type "E" and the registration time; it
                    // is written only when a technician is logged in.
                    Memorandum mem = new Memorandum();
                    mem.IdTecnico = InfoGlobali.TecnicoUtente.Value;
                    mem.ListaDestinatari.Add(new Memorandumdestinatari { IndirizzoEmail = Destinatario });
                    mem.Oggetto = Oggetto;
                    // non salva il testo inviato per le email html
                    if (!swHtml)
                        mem.Corpo = Corpo;
                    else
                        mem.Corpo = string.Empty;
                    mem.Allegati = allegati;
                    mem.Tipo = "E";
                    mem.DataOraRegistrazione = DateTime.Now;
                    Comunicazioni.AggiornaMemorandum(mem);
                }

                // Setting DialogResult tells the caller that the mail was sent.
                DialogResult = true;
                Close();
            }
        }

        /// <summary>
        /// Copia l'email nella clipboard
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnClipboard_Click(object sender, RoutedEventArgs e)
        {
            // An empty body makes the click do nothing.
            if (string.IsNullOrEmpty(Corpo)) return;

            // elabora la descrizione introducendo l'a capo se era presente il carattere speciale
            string corpo = Corpo;
            // Bare line feeds become Environment.NewLine so the pasted text keeps bridator line breaks.
            corpo = corpo.Replace(Convert.ToString('\n'), Environment.NewLine);

            // The check runs on the unaltered Corpo, so a body containing tags is refused and the
            // window stays open.
            if (!isHtml(Corpo))
            {
                Clipboard.SetDataObject(new DataObject(DataFormats.Text, corpo), true);
                DialogResult = true;
                Close();
            }
            else
                MessageBox.Show("Impossibile copiare email in formato HTML");
        }

        /// <summary>
        /// Verifica se la stringa è in formato html
        /// </summary>
        /// <param name="corpo"></param>
        /// <returns></returns>
        private bool isHtml(string corpo)
        {
            // Matches any text between angle brackets, across line breaks too: "a <b> c" matches,
            // "a < b" does not.
            return Regex.IsMatch(corpo, @"<(.|\n)*?>");
        }

        /// <summary>
        /// Salva in un file di testo
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnSalva_Click(object sender, RoutedEventArgs e)
        {
            // Both subject and body are needed; otherwise nothing happens.
            if (string.IsNullOrEmpty(Oggetto) || string.IsNullOrEmpty(Corpo)) return;

            // An empty name, for example after the save dialog is cancelled, ends the click with
            // the window still open.
            string filename = Varie.SalvaFile("", "TXT");
            if (string.IsNullOrEmpty(filename)) return;

            // The file holds an "Oggetto: " line, a blank line and then the body with line feeds
            // turned into Environment.NewLine.
            StreamWriter Scrivi = new StreamWriter(filename);
            Scrivi.WriteLine("Oggetto: " + Oggetto);
            Scrivi.WriteLine("");
            string corpo = Corpo;
            corpo = corpo.Replace(Convert.ToString('\n'), Environment.NewLine);
            Scrivi.WriteLine(corpo);
            Scrivi.Close();

            DialogResult = true;
            Close();
        }
    }
}
