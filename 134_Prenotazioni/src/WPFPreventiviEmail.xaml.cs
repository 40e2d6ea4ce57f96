/*
 * Window for composing and sending a quote email. The constructor picks a sending account and a
 * template. Selecting a template, either in the constructor or later through TipoEmailSelezionato,
 * runs ElaboraTesto: it loads the template text through the model, fills its placeholders from
 * model.PreventivoCorrente via ConvertiTesto, writes the result to a temporary .html file and
 * shows that file in wbCorpo. On send, the body comes from Corpo or, when Corpo is empty, is read
 * back from that file. An optional preconto PDF is produced as an attachment, the mail goes out
 * through SendEmail, and a memorandum is recorded when a technician is set.
 */
using Controlli;
using Libreria;
using static Libreria.Email;
using Libreria.GestioneTabelle;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows.Controls;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for WPFPreventiviEmail.xaml
    /// </summary>
    public partial class WPFPreventiviEmail : System.Windows.Window
    {
        private PrenotazioniVVM model;


        private string destinatario;
        public string Destinatario { get { return destinatario; } set { destinatario = value; OnPropertyChanged("Destinatario"); } }

        ObservableCollection<AccountUtente> listaaccount;
        public ObservableCollection<AccountUtente> ListaAccount { get { return listaaccount; } set { listaaccount = value; OnPropertyChanged("ListaAccount"); } }

        AccountUtente accountselezionato;
        public AccountUtente AccountSelezionato { get { return accountselezionato; } set { accountselezionato = value; OnPropertyChanged("AccountSelezionato"); } }

        ObservableCollection<Tabelle> listatipiemail;
        public ObservableCollection<Tabelle> ListaTipiEmail { get { return listatipiemail; } set { listatipiemail = value; OnPropertyChanged("ListaTipiEmail"); } }

        Tabelle tipoemailselezionato;
        /// <summary>
        /// Every assignment, including the ones in the constructor, regenerates the preview, so
        /// model.PreventivoCorrente must already be set.
        /// </summary>
        public Tabelle TipoEmailSelezionato { get { return tipoemailselezionato; } set { tipoemailselezionato = value; OnPropertyChanged("TipoEmailSelezionato"); ElaboraTesto(); } }

        string oggetto;
        public string Oggetto { get { return oggetto; } set { oggetto = value; OnPropertyChanged("Oggetto"); } }

        string corpo;
        public string Corpo { get { return corpo; } set { corpo = value; OnPropertyChanged("Corpo"); } }

        bool swpreconto;
        public bool swPreconto { get { return swpreconto; } set { swpreconto = value; OnPropertyChanged("swPreconto"); } }

        bool swhtml;
        public bool swHtml { get { return swhtml; } set { swhtml = value; OnPropertyChanged("swHtml"); } }

        string nomehtml;
        public string NomeHtml { get { return nomehtml; } set { nomehtml = value; OnPropertyChanged("NomeHtml"); } }

        /// <summary>
        /// Passed to the HTML overload of SendEmail together with NomeHtml.
        /// </summary>
        List<string> immagini;
        public List<string> Immagini { get { return immagini; } set { immagini = value; OnPropertyChanged("Immagini"); } }

        public event PropertyChangedEventHandler PropertyChanged;
        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        
        #region "Gestione template e testo"
        /// <summary>
        /// Returns with no effect when no template is selected. Otherwise each call creates a new
        /// temporary file name and overwrites NomeHtml with it.
        /// </summary>
        private void ElaboraTesto()
        {
            if (TipoEmailSelezionato == null)
                return;

            string txtemail = null;
            // CaricaEmail returns the template text through the out parameter. That text, not the
            // returned object, is what gets processed below.
            var doc = model.CaricaEmail(TipoEmailSelezionato, out txtemail);
            // GetTempFileName creates an empty .tmp file. The .html path derived from it is a
            // separate file, created by the writer below, and bridator extension makes the browser
            // render it as HTML.
            NomeHtml = System.IO.Path.GetTempFileName().Replace(".tmp", ".html");
 
            var leggi = new System.IO.StreamReader(TipoEmailSelezionato.Descrizione);
            string body = txtemail;
            body = ConvertiTesto(body);

            // The file is flushed and closed before Navigate, so the preview reads the complete
            // text.
            System.IO.StreamWriter testohtml = new System.IO.StreamWriter(NomeHtml);
            testohtml.Write(body);
            testohtml.Flush();
            testohtml.Close();

            wbCorpo.Navigate(new Uri(NomeHtml));
        }

        /// <summary>
        /// Effettua la sostituzione di variabili con valori reali nel testo da spedire nella email
        /// </summary>
        /// <param name="value">testo da elaborare</param>
        /// <returns></returns>
        private string ConvertiTesto(string value)
        {
            // Placeholders are plain text tokens of the form [#Name#]. Replace substitutes every
            // occurrence, and tokens absent from the template are simply skipped.
            value = value.Replace("[#Progressivo#]", model.PreventivoCorrente.Progressivo.ToString());

            string descrizione = model.PreventivoCorrente.Descrizione;
            string intestatarioemail = model.PreventivoCorrente.AnagraficaCliente.RagionprineVane;

            if (model.PreventivoCorrente.AnagraficaCliente.Titolo == null)
                model.PreventivoCorrente.AnagraficaCliente.Titolo = string.Empty;

            string titoloemail = model.PreventivoCorrente.AnagraficaCliente.Titolo;

            // The greeting name is the surname in title case, for example "ABC DEF" becomes "Abc
            // Def". This overwrites the RagionprineVane value read above.
            intestatarioemail = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(model.PreventivoCorrente.AnagraficaCliente.Cognome.ToLower());

            // When both Nome and Cognome are present, the description becomes "Nome Cognome", each
            // in title case. Otherwise it stays the quote's own Descrizione.
            if (!string.IsNullOrEmpty(model.PreventivoCorrente.AnagraficaCliente.Cognome) && !string.IsNullOrEmpty(model.PreventivoCorrente.AnagraficaCliente.Nome))
                descrizione = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(model.PreventivoCorrente.AnagraficaCliente.Nome.ToLower()) + " " + System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(model.PreventivoCorrente.AnagraficaCliente.Cognome.ToLower());

            // An empty title is left as it is, so [#TitoloEmail#] is replaced with an empty
            // string.
            if (!string.IsNullOrEmpty(titoloemail))
                titoloemail = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(titoloemail.ToLower());

            value = value.Replace("[#Descrizione#]", descrizione.ToString());

            if (model.PreventivoCorrente.AnagraficaCliente.RagionprineVane == null)
                model.PreventivoCorrente.AnagraficaCliente.RagionprineVane = string.Empty;

            value = value.Replace("[#IntestatarioEmail#]", intestatarioemail.ToString());

            if (model.PreventivoCorrente.AnagraficaCliente.Titolo == null)
                model.PreventivoCorrente.AnagraficaCliente.Titolo = string.Empty;

            value = value.Replace("[#TitoloEmail#]", titoloemail);

            // ToShortDateString follows the current culture, so the date format depends on the
            // machine's settings.
            value = value.Replace("[#DataInizio#]", model.PreventivoCorrente.DataInizio.ToShortDateString());
            value = value.Replace("[#DataFine#]", model.PreventivoCorrente.DataFine.ToShortDateString());

            // Each total is the sum of Valore × Quantita, rounded to 2 decimals, and services also
            // multiply by Giorni. For example, 2 rooms at 80.00 give 160.00, and a service at 5.00
            // × 2 × 3 days gives 30.00. Valore.Value requires every row to have a value.
            decimal totaletipologie = FunzioniNumeriche.Arrotonda(model.PreventivoCorrente.ListaImpegno.Sum(x => x.Valore.Value * x.Quantita), 2);
            decimal totaleservizi = FunzioniNumeriche.Arrotonda(model.PreventivoCorrente.ListaServizi.Sum(x => x.Valore.Value * x.Quantita * x.Giorni), 2);
            decimal totaleopzioni = FunzioniNumeriche.Arrotonda(model.PreventivoCorrente.ListaRisorse.Sum(x => x.Valore.Value * x.Quantita), 2);

            decimal totaleprenotazione = totaletipologie + totaleservizi + totaleopzioni;

            int inizio;
            int fine;
            string inizioparte;
            string iterazione;
            string fineparte;

            #region"Gestione tipologie"
            // Repeating block: the text between the first start marker and the first end marker is
            // emitted once for each ListaImpegno row. Text before and after the markers is kept,
            // and the markers are dropped. For example,
            // "A[#InizioCicloTipologia#]x[#FineCicloTipologia#]B" with two rows becomes "A" + x1 +
            // x2 + "B", and with no rows it becomes "AB". The end marker must come after the start
            // marker, or Substring gets a negative length.
            if ((value.IndexOf("[#InizioCicloTipologia#]") >= 0) && (value.IndexOf("[#FineCicloTipologia#]") >= 0))
            {
                inizio = value.IndexOf("[#InizioCicloTipologia#]") + "[#InizioCicloTipologia#]".Length;
                fine = value.IndexOf("[#FineCicloTipologia#]");

                inizioparte = value.Substring(0, inizio - "[#InizioCicloTipologia#]".Length);
                iterazione = value.Substring(inizio, fine - inizio);
                fineparte = value.Substring(fine + "[#FineCicloTipologia#]".Length);

                value = inizioparte;
                foreach (PrezziPreventivi item in model.PreventivoCorrente.ListaImpegno)
                {
                    // Each row starts from a fresh copy of the block, so placeholders from one row
                    // never leak into the next.
                    string tmp = iterazione;

                    tmp = tmp.Replace("[#DataInizioTipologia#]", item.DataInizio.ToShortDateString());
                    tmp = tmp.Replace("[#DataFineTipologia#]", item.DataFine.ToShortDateString());

                    // First throws if the row's IdTipologia or IdServizio has no match in the
                    // model's lists.
                    tmp = tmp.Replace("[#DescrizioneTipologia#]", model.ListaTipologieCamere.First(x => x.Id == item.IdTipologia).Descrizione);
                    // The "###" format gives "12" for 12 and an empty string for 0.
                    tmp = tmp.Replace("[#QuantitaTipologia#]", item.Quantita.ToString("###"));
                    tmp = tmp.Replace("[#Arrangiamento#]", model.ListaArrangiamenti.First(x => x.Id == item.IdServizio).Descrizione);
                    // "#####0.00" always prints two decimals without group separators, for example
                    // 1234.5 becomes "1234.50". The decimal separator follows the current culture.
                    tmp = tmp.Replace("[#ValoreTipologia#]", FunzioniNumeriche.ToDecimal(item.Valore).ToString("#####0.00"));
                    tmp = tmp.Replace("[#TotaleTipologia#]", FunzioniNumeriche.ToDecimal(item.Totale).ToString("#####0.00"));

                    value += tmp;
                }
                value += fineparte;
            }

            // This runs after the block has been expanded, so a [#TotaleTipologie#] placed inside
            // the block is replaced in every copy.
            value = value.Replace("[#TotaleTipologie#]", totaletipologie.ToString("#####0.00"));
            #endregion

            #region"Gestione servizi"
            // Same marker expansion as the tipologia block, using the Servizio placeholders. It
            // also loops over ListaImpegno and looks up each row's IdServizio in
            // model.ListaServizi.
            if ((value.IndexOf("[#InizioCicloServizio#]") >= 0) && (value.IndexOf("[#FineCicloServizio#]") >= 0))
            {
                inizio = value.IndexOf("[#InizioCicloServizio#]") + "[#InizioCicloServizio#]".Length;
                fine = value.IndexOf("[#FineCicloServizio#]");

                inizioparte = value.Substring(0, inizio - "[#InizioCicloServizio#]".Length);
                iterazione = value.Substring(inizio, fine - inizio);
                fineparte = value.Substring(fine + "[#FineCicloServizio#]".Length);

                value = inizioparte;
                foreach (PrezziPreventivi item in model.PreventivoCorrente.ListaImpegno)
                {
                    string tmp = iterazione;

                    tmp = tmp.Replace("[#DataInizioServizio#]", item.DataInizio.ToShortDateString());
                    tmp = tmp.Replace("[#DataFineServizio#]", item.DataFine.ToShortDateString());

                    tmp = tmp.Replace("[#DescrizioneServizio#]", model.ListaServizi.First(x => x.Id == item.IdServizio).Descrizione);
                    tmp = tmp.Replace("[#QuantitaServizio#]", item.Quantita.ToString("###"));
                    tmp = tmp.Replace("[#ValoreServizio#]", FunzioniNumeriche.ToDecimal(item.Valore).ToString("#####0.00"));
                    tmp = tmp.Replace("[#TotaleServizio#]", FunzioniNumeriche.ToDecimal(item.Totale).ToString("#####0.00"));

                    value += tmp;
                }
                value += fineparte;
            }

            value = value.Replace("[#TotaleServizi#]", totaleservizi.ToString("#####0.00"));
            #endregion

            return value;
        }
        #endregion

        public WPFPreventiviEmail(PrenotazioniVVM model)
        {
            // InitializeComponent must come first, because assigning TipoEmailSelezionato below
            // already navigates wbCorpo.
            InitializeComponent();

            this.model = model;
            DataContext = this;

            // Sender choice falls through three steps: the account whose address matches
            // LeggiEmailTecnico (case-insensitive), then the one marked Predefinito, then the
            // first in the list. It stays null only when the list is empty.
            ListaAccount = LeggiAccounts();

            string tmp = LeggiEmailTecnico();
            if (!string.IsNullOrEmpty(tmp))
                AccountSelezionato = ListaAccount.FirstOrDefault(x => x.IndirizzoEmail.ToLower() == tmp.ToLower());

            if (AccountSelezionato == null)
                AccountSelezionato = ListaAccount.FirstOrDefault(x => x.Predefinito != null && x.Predefinito == true);

            if (AccountSelezionato == null)
                AccountSelezionato = ListaAccount.FirstOrDefault();

            ListaTipiEmail = this.model.CaricaTipiEmail();
            // The template with code "confermaprenotazione" (case-insensitive) is preferred,
            // otherwise the first one. Both assignments trigger ElaboraTesto.
            TipoEmailSelezionato = ListaTipiEmail.FirstOrDefault(x => x.Codice.ToLower() == "confermaprenotazione");

            if (TipoEmailSelezionato == null)
                TipoEmailSelezionato = ListaTipiEmail.FirstOrDefault();

            Destinatario = string.Empty;
            Oggetto = "Preventivo nr. " + model.PreventivoCorrente.Progressivo.ToString();

            // Without a linked customer the recipient stays empty and must be typed in. Oggetto is
            // already set at this point.
            if (FunzioniNumeriche.IsNullOrZero(model.PreventivoCorrente.IdAnagrafica))
                return;

            GestioneAnagrafica.Model.Anagrafica a = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(model.PreventivoCorrente.IdAnagrafica.Value);

            if (!string.IsNullOrEmpty(a.IndirizzoEmail))
                Destinatario = a.IndirizzoEmail;

        }

        private void btnInvia_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // If the user left Corpo empty, the generated HTML preview becomes the body. Setting
            // the backing field sends the mail as HTML without raising PropertyChanged for swHtml.
            if (string.IsNullOrEmpty(Corpo) && !string.IsNullOrEmpty(NomeHtml))
            {
                var leggi = new System.IO.StreamReader(NomeHtml);
                Corpo = leggi.ReadToEnd();
                leggi.Close();
                swhtml = true;
            }

            // All four values are required. When one is missing, the handler returns without any
            // message and the window stays open.
            if (AccountSelezionato == null ||
                string.IsNullOrEmpty(Destinatario) ||
                string.IsNullOrEmpty(Oggetto) ||
                string.IsNullOrEmpty(Corpo))
                return;

            System.Text.StringBuilder sb = new System.Text.StringBuilder();
            sb.Append(Destinatario);
            
            string allegati = string.Empty;
            // The preconto is produced as a PDF in the Allegati folder of the shared path, which
            // is created if missing. For example, progressivo 42 gives
            // ...\Allegati\Preconto42.PDF. The number comes from ItemCorrente, and swStampaPDF is
            // set only for the duration of the Preconto call.
            if (swPreconto)
            {
                string percorso = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Allegati";

                if (!System.IO.Directory.Exists(percorso))
                    System.IO.Directory.CreateDirectory(percorso);

                string nomefile = percorso + @"\" + "Preconto" + model.ItemCorrente.Progressivo.ToString() + ".PDF";

                allegati = nomefile;

                model.swStampaPDF = true;
                model.Preconto();
                model.swStampaPDF = false;
            }

            bool resultinvio = false;

            // Plain-text mail uses the short overload. HTML mail additionally passes the preview
            // file and the image list.
            if (!swHtml)
                resultinvio = SendEmail(sb, Oggetto, Corpo, allegati, AccountSelezionato.Id);
            else
                resultinvio = SendEmail(sb, Oggetto, Corpo, allegati, AccountSelezionato.Id, false, false, NomeHtml, Immagini);

            // On failure nothing is logged and the window stays open for another attempt.
            if (resultinvio)
            {
                if (InfoGlobali.TecnicoUtente != null)
                {
                    Libreria.Comunicazioni.Memorandum mem = new Libreria.Comunicazioni.Memorandum();

                    mem.IdTecnico = InfoGlobali.TecnicoUtente;
                    mem.ListaDestinatari.Add(new Libreria.Comunicazioni.Memorandumdestinatari() { IndirizzoEmail = Destinatario });
                    mem.Oggetto = Oggetto;

                    // For HTML mail the memorandum stores an empty body. Recipient, subject,
                    // attachment path and type "E" are still recorded.
                    if (!swHtml)
                        mem.Corpo = Corpo;
                    else
                        mem.Corpo = string.Empty;

                    mem.Allegati = allegati;
                    mem.Tipo = "E";
                    mem.DataOraRegistrazione = DateTime.Now;

                    Libreria.Comunicazioni.Comunicazioni.AggiornaMemorandum(mem);
                }

                // A true DialogResult signals that the mail was sent.
                DialogResult = true;
                this.Close();
            }

        }

        /// <summary>
        /// Within this code Corpo is filled only by btnInvia_Click, so without a body set through
        /// the UI this button does nothing.
        /// </summary>
        private void btnClipboard_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            if (string.IsNullOrEmpty(Corpo))
                return;

            string testohtmlformat = Corpo;
            // Each "\n" is replaced by Environment.NewLine before copying.
            testohtmlformat = testohtmlformat.Replace(Convert.ToString('\n'), Environment.NewLine);

            // The text is placed as HTML format. Passing true keeps it on the clipboard after the
            // application exits.
            System.Windows.Clipboard.SetDataObject(new System.Windows.DataObject(System.Windows.DataFormats.Html, testohtmlformat), true);
            DialogResult = true;
            this.Close();
        }

    }
}
