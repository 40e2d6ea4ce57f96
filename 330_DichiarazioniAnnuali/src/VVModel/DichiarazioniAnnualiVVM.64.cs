/*
 * Emails CU PDFs to employees and manages CU documents for each company and income year. It also
 * builds the section forms of a document at run time. A document is a header (TestataCorrente)
 * with numbered detail rows (Dettagli770) and annotations. Edits go through provider and are
 * followed by reloading the affected list and choosing a current item again. AnnoModello picks
 * which year namespace supplies the user controls, and a year counts only when its UCDatiFiscali
 * class can be created. MostraCud has to run first to choose that year, create the commands and
 * load the list.
 */
using System;
using System.Text;
using System.Linq;
using System.Windows;
using System.Reflection;
using System.IO;
using System.Windows.Input;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Collections.ObjectModel;

using Controlli;
using Libreria;
using Controlli.Command;
using Libreria.ConvertToStringa;


using Libreria.GestioneTabelle;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Sends one email per selected employee, with that employee's own file attached. Errors
        /// are gathered so that one failed send does not stop the others, and a single message box
        /// at the end reports either all errors or success.
        /// </summary>
        private void InviaCU()
        {
            bool swErrori = false;
            StringBuilder sbMess = new StringBuilder();
            // The wait cursor is set before the account check, so the early return below has to
            // restore the arrow itself.
            Mouse.OverrideCursor = Cursors.Wait;
            if (AccountInvio == null)
            {
                Mouse.OverrideCursor = Cursors.Arrow;
                MessageBox.Show("Impostare l'account di invio");
                return;
            }
            
            string agg="";
            // For these two licence values the extra sentence asking for a signed copy is left
            // out. Every other licence gets it appended to the body.
            if (Libreria.InfoGlobali.LicenzaUso == "928" || Libreria.InfoGlobali.LicenzaUso == "884") agg = string.Empty;
            else 
            agg = "Sarà a Suo carico farci pervenire nel più breve tempo possibile presso il nostro Ufficio Risorse Umane, “Copia dipendente”  firmata per ricevuta. ";
            // Example: AnnoModello 2024 and AnnoRedditi 2023 give "Certificazione Unica Anno 2024
            // redditi 2023".
            string soggetto = "Certificazione Unica Anno " + AnnoModello.ToString()+" redditi "+AnnoRedditi.ToString();

            string corpo = "Con la presente Le inviamo, così come a Sua conoscenza, copia del modello CU relativo ai redditi conseguiti nell’anno " + AnnoRedditi.ToString()+ " presso la ns.azienda."
                + agg + "La ringraziamo per la cortese collaborazione. Distinti saluti.";


            
            // Employees who are selected but have no address are skipped without any entry in the
            // error report.
            foreach (var item in DipendentiEmail.Where(x=>x.Selezionato))
            {
                if(!string.IsNullOrEmpty(item.IndirizzoEmail))
                {
                    bool swInvio = false;
                    Libreria.EmailMailKit.DatiEmail datimail = new Libreria.EmailMailKit.DatiEmail();
                    datimail.listadestinatari = new string[] { item.IndirizzoEmail };
                    datimail.swTSL = AccountInvio.swTSL;
                    datimail.swSSL = AccountInvio.swSSL;
                    // Each mail asks for a read receipt and copies the sender, using the TLS/SSL
                    // flags and credentials of the chosen account.
                    datimail.swConfermaRicezione = true;
                    datimail.swCCStesso = true;

                    datimail.fileattach = item.File;
                    datimail.corpomessaggio = corpo;
                    datimail.oggetto = soggetto;
                    datimail.emailmittente = AccountInvio.IndirizzoEmail;
                    datimail.ServerSMTP = AccountInvio.ServerSMTP;

                    datimail.PortaSMTP = AccountInvio.PortaSMTP;
                    datimail.Username = AccountInvio.Username;
                    datimail.Password = AccountInvio.Password;
                    string valoreritorno = Libreria.EmailMailKit.EmailSent(datimail);
                    // Success is decided only by an exact match with this text. Any other returned
                    // string is treated as the error text and goes into the report.
                    swInvio = valoreritorno == "Email inviata";

                    if (!swInvio)
                    {
                        swErrori = true;
                        sbMess.AppendLine("Errore durante l'invio del cedolini del dipendente " + item.Dipendente+" "+valoreritorno);
                    }
                }
            }
            Mouse.OverrideCursor = Cursors.Arrow;
            if (swErrori) MessageBox.Show(sbMess.ToString());
            else MessageBox.Show("Certificazion Uniche inviate con successo");

            

        }
        /// <summary>
        /// Builds the email list from the split CU PDFs of the current print company. Returns null,
        /// not an empty collection, when the folder does not exist, so callers must check for null.
        /// </summary>
        private ObservableCollection<Model.DatiEmail> caricaDipendentiEmail()
        {
            ObservableCollection<Model.DatiEmail> elencodip = new ObservableCollection<Model.DatiEmail>();
            // Assigning through the property runs its setter, so the year's notes table is loaded
            // here as a side effect.
            if (AnnoModello == 0) AnnoModello = AnnoRedditi + 1;
            string CartCedolini = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
              // The company code is padded to four digits, e.g. code 7 gives "Azienda 0007". The
              // full path is then \\server\share\StampeExport\Azienda 0007\2024\CUSuddivise.
              CartCedolini += @"\Azienda " + AziendaStampa.Codice.ToString("0000");
            CartCedolini += @"\" + AnnoModello.ToString()+@"\CUSuddivise";
                if (!Directory.Exists(CartCedolini)) return null;
                    foreach (string dirFile in Directory.GetFiles(CartCedolini))
                    {
                        
                        FileInfo fileInf = new FileInfo(dirFile);
                        
                        // The extension is upper-cased, so ".pdf" and ".PDF" both match. Other
                        // files in the folder are ignored.
                        if (fileInf.Extension.ToUpper() == ".PDF")
                        {
                               // The file name without bridator 4-character ".pdf" extension is the key
                               // used to look up the employee, e.g. "123.pdf" gives "123".
                               elencodip.Add(provider.GetDatoEmail(fileInf.Name.Substring(0, (fileInf.Name.Length - 4)), fileInf.FullName));
                        }
                    }
                return elencodip;
            
        }
        
      

        #region "Metodi Comandi"
        public DelegateCommand NuovaNotaCommand { get; private set; }
        public DelegateCommand AggiornaNotaCommand { get; private set; }
        public DelegateCommand CancellaNotaCommand { get; private set; }
        public DelegateCommand AggiornaDettaglioCommand { get; private set; }
        public DelegateCommand CancellaDettaglioCommand { get; private set; }
        public DelegateCommand EsciDettaglioCommand { get; private set; }
        public DelegateCommand RigoPrecedenteCommand { get; private set; }
        public DelegateCommand RigoPrecedenteSYCommand { get; private set; }
        public DelegateCommand RigoSuccessivoCommand { get; private set; }
        public DelegateCommand RigoSuccessivoSYCommand { get; private set; }
        public DelegateCommand ProgressivoPrecedenteCommand { get; private set; }

       public DelegateCommand ProgressivoSuccessivoCommand { get; private set; }
       /// <summary>
       /// Asks whether to import for all companies. Yes passes a null company id, meaning all; No
       /// passes the current company's id; Cancel stops. The front page is reloaded afterwards
       /// either way.
       /// </summary>
       internal void RecuperaAltroSoggetto()
       {
           MessageBoxResult Result = MessageBox.Show("Importo i dati per tutte le aziende?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
           if (Result == MessageBoxResult.Cancel) return;
           int? IdAzienda = Result == MessageBoxResult.Yes ? (int?)null : AziendaCorrente.Id;
           provider.RecuperaSoggetto(IdAzienda, AnnoRedditi);
           CaricaFrontespizio();
       }
       public DelegateCommand NuovoRigoCommand { get; private set; }
       public DelegateCommand NuovoRigoSYCommand { get; private set; }

        private bool abilitanota;
        /// <summary>
        /// Enables editing of the annotation fields and is tied to whether an annotation is
        /// current.
        /// </summary>
        public bool AbilitaNota 
        { get { return abilitanota; }
            set 
            {
                abilitanota = value;
                OnPropertyChanged("AbilitaNota");
            }
        }
        private bool abilitasceltanota;
        /// <summary>
        /// True only while a new annotation is being created, because the AnnotazioneCorrente
        /// setter resets it to false.
        /// </summary>
        public bool AbilitaSceltaNota
        {
            get { return abilitasceltanota; }
            set { abilitasceltanota = value; OnPropertyChanged("AbilitaSceltaNota"); }
        }
        
        
        public UCModellCUD770LDGestione UcModello { get; set; }

        public DelegateCommand EsciCUDCommand { get; private set; }
        public DelegateCommand VisualizzaCommand { get; private set; }
        public DelegateCommand RinumeraCommand { get; private set; }
        public DelegateCommand NuovoCommand { get; private set; }
        private ObservableCollection<Model.InfoCud> listacud;

        public ObservableCollection<Model.InfoCud> ListaCud
        {
            get { return listacud; }
            set { listacud = value; OnPropertyChanged("ListaCud"); }
        }

        private string descrizionerigo;
        public string DescrizioneRigo
        {
            get { return descrizionerigo; }
            set { descrizionerigo = value; OnPropertyChanged("DescrizioneRigo"); }
        }

        private int annomodello;

        /// <summary>
        /// The backing field is always stored, but the notes table is loaded and the change is
        /// announced only when a UCDatiFiscali class exists for the year. A year with no form
        /// therefore does not notify bindings.
        /// </summary>
        public int AnnoModello
        {
            get { return annomodello; }
            set { annomodello = value;
            if (esistemodello(value))
            {
                // Example: year 2024 reads the table "NoteCUD2024". If reading fails for any
                // reason, NoteCud becomes null instead of the exception propagating.
                string nometabella = "NoteCUD" + AnnoModello.ToString();
                try
                {
                    NoteCud = GestoreTabelle.GetTabelle(nometabella);
                }
                catch (Exception)
                {
                    NoteCud = null;
                    
                }
                OnPropertyChanged("AnnoModello"); 
            } }
        }
        private ObservableCollection<Tabelle> notecud;

        public ObservableCollection<Tabelle> NoteCud
        {
            get { return notecud; }
            set { notecud = value; OnPropertyChanged("NoteCud"); }
        }

        private Tabelle notacud;

        public Tabelle NotaCud
        {
            get { return notacud; }
            set { notacud = value;
           // Picking a table note copies bridator code onto the current annotation. The description is
           // filled only when it is empty, so text the user already typed is kept.
           if (notacud != null && AnnotazioneCorrente != null)
                      {

                AnnotazioneCorrente.Codice = notacud.Codice;
                if (string.IsNullOrEmpty(AnnotazioneCorrente.Descrizione))
                AnnotazioneCorrente.Descrizione = notacud.Descrizione;
                     }
                OnPropertyChanged("NotaCud");
            }
        }

        /// <summary>
        /// Treats a year as available when DichiarazioniAnnuali.AnnoNNNN.UCDatiFiscali can be
        /// created. A missing type (TypeLoadException) or a failing constructor
        /// (TargetInvocationException) both give false. Any other exception propagates.
        /// </summary>
        private bool esistemodello(int value)
        {
            object ret=null;
            try
            {
                ret = Activator.CreateInstance("DichiarazioniAnnuali", "DichiarazioniAnnuali.Anno"+value.ToString()+".UCDatiFiscali");

            }catch (TypeLoadException )
            {}
            catch (System.Reflection.TargetInvocationException)
            { }
            return ret != null;

        }
        private string comunefiscaleannoprecedente;

        public string ComuneFiscaleAnnoPrecedente
        {
            get { return comunefiscaleannoprecedente; }
            set { comunefiscaleannoprecedente = value; OnPropertyChanged("ComuneFiscaleAnnoPrecedente"); }
        }
        private string comunefiscaleanno;

        public string ComuneFiscaleAnno
        {
            get { return comunefiscaleanno; }
            set { comunefiscaleanno = value; OnPropertyChanged("ComuneFiscaleAnno"); }
        }
        private string comunefiscaleannosuccessivo;

        public string ComuneFiscaleAnnoSuccessivo
        {
            get { return comunefiscaleannosuccessivo; }
            set { comunefiscaleannosuccessivo = value; OnPropertyChanged("ComuneFiscaleAnnoSuccessivo"); }
        }
        
        
        
        private Model.Percipiente percipientecorrente;

        public Model.Percipiente PercipienteCorrente
        {
            get { return percipientecorrente; }
            set { percipientecorrente = value; OnPropertyChanged("PercipienteCorrente"); }
        }
        private ObservableCollection<Model.Percipiente> listapercipienti;

        public ObservableCollection<Model.Percipiente> ListaPercipienti
        {
            get { return listapercipienti; }
            set { listapercipienti = value; OnPropertyChanged("ListaPercipienti"); }
        }
        private Model.Ldtestata770 testatacorrente;

        public Model.Ldtestata770 TestataCorrente
        {
            get { return testatacorrente; }
            set { testatacorrente = value; OnPropertyChanged("TestataCorrente"); }
        }
        private ObservableCollection<Model.Lddettaglio770> dettagli770;

        public ObservableCollection<Model.Lddettaglio770> Dettagli770
        {
            get { return dettagli770; }
            set { dettagli770 = value; OnPropertyChanged("Dettagli770"); }
        }
        private Model.Lddettaglio770 dettagliocorrente;

        /// <summary>
        /// Setting a row also updates the caption, e.g. row 2 of a five-row list gives "RIGO 2 DI
        /// 5". The caption uses the list count, not the highest row number.
        /// </summary>
        public Model.Lddettaglio770 DettaglioCorrente
        {
            get { return dettagliocorrente; }
            set { dettagliocorrente = value;
            if (dettagliocorrente != null && Dettagli770 != null) DescrizioneRigo = "RIGO " + dettagliocorrente.Rigo.ToString() + " DI " + Dettagli770.Count.ToString();
            OnPropertyChanged("DettaglioCorrente"); }
        }
        private ObservableCollection<Model.Annotazioni770> annotazionicorrenti;

        public ObservableCollection<Model.Annotazioni770> AnnotazioniCorrenti
        {
            get { return annotazionicorrenti; }
            set { annotazionicorrenti = value; OnPropertyChanged("AnnotazioniCorrenti"); }
        }
        private Model.Annotazioni770 annotazionecorrente;

        /// <summary>
        /// Setting an annotation enables editing when it is non-null and always turns off note
        /// choice. It then selects the matching table note by code, which copies the same code back
        /// through the NotaCud setter.
        /// </summary>
        public Model.Annotazioni770 AnnotazioneCorrente
        {
            get { return annotazionecorrente; }
            set { annotazionecorrente = value;
                AbilitaNota = value != null;
                AbilitaSceltaNota = false;
                if(annotazionecorrente!=null)
                NotaCud=NoteCud.FirstOrDefault(x=>x.Codice==annotazionecorrente.Codice);
            OnPropertyChanged("AnnotazioneCorrente"); }
        }
        
        
        
        /// <summary>
        /// Finds the form year by starting at AnnoRedditi + 1 and counting down until a year class
        /// exists. For example, with income year 2023 it tries 2024, then 2023. It then creates the
        /// commands, so these properties stay null until this runs, and loads the CU list.
        /// </summary>
        public void MostraCud()
        {
            int i = AnnoRedditi + 1;
            while (!esistemodello(i)) i--;
            AnnoModello = i;
            EsciCUDCommand = new DelegateCommand(o => EsciCUD(), o => true);
            VisualizzaCommand = new DelegateCommand(o => CaricaElencoCud(), o => AbilitaVisualizzaCommand());
            RinumeraCommand = new DelegateCommand(o => RinumeraCud(), o => true);
            NuovoCommand = new DelegateCommand(o => SelezionaPercipiente(), o => AbilitaNuovoCommand());
            NuovaNotaCommand = new DelegateCommand(o => NuovaNota(), o => AbilitaNuovaNota());
            AggiornaNotaCommand = new DelegateCommand(o => AggiornaNota(), o => AbilitaAggiornaNota());
            CancellaNotaCommand = new DelegateCommand(o => CancellaNota(), o => AbilitaCancellaNota());
            AggiornaDettaglioCommand = new DelegateCommand(o => AggiornaDettaglio(), o => AbilitaAggiornaDettaglio());
            CancellaDettaglioCommand = new DelegateCommand(o => CancellaDettaglio(), o => AbilitaCancellaDettaglio());
            EsciDettaglioCommand = new DelegateCommand(o => EsciDettaglio(), o => true);
            RigoPrecedenteCommand = new DelegateCommand(o => RigoPrecedente(), o => AbilitaRigoPrecedente());
            RigoSuccessivoCommand = new DelegateCommand(o => RigoSuccessivo(), o => AbilitaRigoSuccessivo());
            ProgressivoPrecedenteCommand = new DelegateCommand(o => ProgressivoPrecedente(), o => AbilitaProgressivoPrecedente());
            ProgressivoSuccessivoCommand = new DelegateCommand(o => ProgressivoSuccessivo(), o => AbilitaProgressivoSuccessivo());
            NuovoRigoCommand = new DelegateCommand(o => NuovoRigo(), o => AbilitaNuovoRigo());
            CaricaElencoCud();
        }
        /// <summary>
        /// Asks provider to renumber the progressive numbers of the current company's CUs for the
        /// year, then reloads the list so the new numbers show.
        /// </summary>
        private void RinumeraCud()
        {
            provider.RinumeraProgressivi(AziendaCorrente.Id, AnnoRedditi);
            CaricaElencoCud();
        }
        /// <summary>
        /// Leaves the CU pages through InfoPage.EsciPage on the page stack, shows the main panel
        /// again and clears its active button.
        /// </summary>
        private void EsciCUD()
        {
            Libreria.InfoPage.EsciPage(ListaUC);
            Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "";
        }
        /// <summary>
        /// Sets the new annotation before turning on note choice, because the AnnotazioneCorrente
        /// setter resets AbilitaSceltaNota to false. Reversing the two steps would leave choice
        /// off.
        /// </summary>
        private void NuovaNota()
        {
            AbilitaNota = true;
            AnnotazioneCorrente = new Model.Annotazioni770();
            AnnotazioneCorrente.IdTestata = TestataCorrente.Id;
            AbilitaSceltaNota = true;
        }
        private bool AbilitaNuovaNota()
        {
            return true;
        }
        /// <summary>
        /// Uses Rigo &gt; 1 as the test for a previous row, so it relies on rows being numbered
        /// from 1.
        /// </summary>
        private bool AbilitaRigoPrecedente()
        {
            if (Dettagli770 == null) return false;
            return Dettagli770.Count > 0 && DettaglioCorrente.Rigo > 1;
        }
        /// <summary>
        /// With a single CU there is nothing to move to. Otherwise any progressive above 1 counts
        /// as having a predecessor.
        /// </summary>
        private bool AbilitaProgressivoPrecedente()
        {
            if (ListaCud.Count == 1) return false;
            return TestataCorrente.Progressivo > 1;
        }
        private bool AbilitaRigoSuccessivo()
        {
            if (Dettagli770 == null) return false;
            return Dettagli770.Count > 0 && DettaglioCorrente.Rigo < Dettagli770.Max(x => x.Rigo);
        }
        /// <summary>
        /// Compares against the list count, so it assumes progressives run 1..count. For example,
        /// with 3 CUs, progressive 3 disables the command and progressive 2 enables it.
        /// </summary>
        private bool AbilitaProgressivoSuccessivo()
        {
            if (ListaCud.Count == 1) return false;
            return TestataCorrente.Progressivo < ListaCud.Count;
        }
        /// <summary>
        /// A new row has Id 0 until it is saved, so a new row can only be added from a row that is
        /// already stored.
        /// </summary>
        private bool AbilitaNuovoRigo()
        {
            return DettaglioCorrente.Id!=0;
        }
        /// <summary>
        /// After saving, the annotations are reloaded from the store and the edit state is cleared.
        /// Both flags and the selected table note are reset.
        /// </summary>
        private void AggiornaNota()
        {
            provider.AggiornaNota(TestataCorrente.Id, AnnotazioneCorrente);
            AnnotazioniCorrenti = provider.GetAnnotazioni(TestataCorrente.Id);
            AnnotazioneCorrente = null;
            AbilitaNota = false;
            AbilitaSceltaNota = false;
            NotaCud = null;
        }

        private bool AbilitaAggiornaNota()
        {
            return AnnotazioneCorrente != null;
        }
        /// <summary>
        /// Only Yes deletes. No and Cancel both leave the annotation and the edit state as they
        /// are.
        /// </summary>
        private void CancellaNota()
        {
            MessageBoxResult Result = MessageBox.Show("Confermi la cancellazione dell'annotazione " + AnnotazioneCorrente.Codice, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
            if (Result == MessageBoxResult.Yes)
            {
                provider.CancellaNota(AnnotazioneCorrente);
                AnnotazioniCorrenti = provider.GetAnnotazioni(TestataCorrente.Id);
                AnnotazioneCorrente = null;
                AbilitaNota = false;
                AbilitaSceltaNota = false;
                NotaCud = null;
            }
        }
        /// <summary>
        /// An unsaved annotation (Id 0) cannot be deleted.
        /// </summary>
        private bool AbilitaCancellaNota()
        {
            if (AnnotazioneCorrente == null) return false;
            return AnnotazioneCorrente.Id != 0;
        }

        /// <summary>
        /// Capture the id and row number before saving, because the details list is reloaded
        /// afterwards. The row is then restored by id first, by row number second (a new row gets
        /// bridator id on save), and otherwise by the first row.
        /// </summary>
        private void AggiornaDettaglio()
        {
            int iddettaglio=DettaglioCorrente.Id;
            int rigo=DettaglioCorrente.Rigo;
            
            
            provider.AggiornaDettaglio(TestataCorrente, DettaglioCorrente, AnnotazioniCorrenti);
            // Called after each detail save and each detail delete, with the header's company and
            // the income year.
            provider.AcquisizioneFrontespizio(TestataCorrente.IdAzienda, AnnoRedditi);
                Dettagli770 = provider.GetDettagli(TestataCorrente.Id);
                Model.Lddettaglio770 recuperato = Dettagli770.FirstOrDefault(x => x.Id == iddettaglio);
                if (recuperato == null) recuperato = Dettagli770.FirstOrDefault(x => x.Rigo == rigo);
            // First() throws if the reloaded list is empty.
            if (recuperato == null) recuperato = Dettagli770.First();
            DettaglioCorrente = recuperato;
        }
        private bool AbilitaAggiornaDettaglio()
        {
            return DettaglioCorrente != null;
        }
        /// <summary>
        /// Only an explicit No stops the delete, since the dialog offers only Yes or No.
        /// </summary>
        private void CancellaDettaglio()
        {
            MessageBoxResult result = MessageBox.Show("Confermi la cancellazione del modello?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            if (result == MessageBoxResult.No) return;
            provider.CancellaDettaglio(DettaglioCorrente);
            provider.AcquisizioneFrontespizio(TestataCorrente.IdAzienda, AnnoRedditi);
            // The count is read from the list loaded before the delete, so 1 means the document
            // just lost bridator last row and the screen leaves the detail view instead of showing an
            // empty list. Otherwise rows are renumbered before reloading so Rigo stays contiguous
            // from 1, which the previous/next checks depend on.
            if (Dettagli770.Count == 1)
                EsciDettaglio();
            else
            {
                provider.RinumeraRighi(TestataCorrente.Id);
                Dettagli770 = provider.GetDettagli(TestataCorrente.Id);
                DettaglioCorrente = Dettagli770.OrderBy(x => x.Rigo).First();
            }
               
        }
        /// <summary>
        /// Like annotations, an unsaved row (Id 0) cannot be deleted.
        /// </summary>
        private bool AbilitaCancellaDettaglio()
        {
            if (DettaglioCorrente == null) return false;
            return DettaglioCorrente.Id != 0;
        }
        /// <summary>
        /// Reloads the CU list and returns to the management page.
        /// </summary>
        private void EsciDettaglio()
        {
            ListaCud = provider.GetElencoCud(AziendaCorrente.Id,AnnoRedditi);
            VaiAGestione();
        }

        /// <summary>
        /// Loads an assembly from the path held in the builder and creates a type named with the
        /// same string. The as-cast gives null when the result is not a UserControl.
        /// </summary>
        private UserControl getassembly(StringBuilder stringa)
        {
            Assembly a = Assembly.LoadFile(stringa.ToString());
            UserControl u = a.CreateInstance(stringa.ToString()) as UserControl;
            return u;

        }
        public void CaricaDocumento(Model.InfoCud info)
        {
            VediDocumento(info);
            VaiADettaglio();
        }
        /// <summary>
        /// Loads the header, its rows and its annotations for one CU, and makes the lowest-numbered
        /// row current. The recipient is fetched again, using the header id, only when its id
        /// differs from the header's IdAnagrafica.
        /// </summary>
        private void VediDocumento(Model.InfoCud info)
        {
            TestataCorrente = provider.GetTestata(info.IdTestata);
            Dettagli770 = provider.GetDettagli(info.IdTestata);
            DettaglioCorrente = Dettagli770.OrderBy(x => x.Rigo).First();
            if (PercipienteCorrente.Id != TestataCorrente.IdAnagrafica)
                PercipienteCorrente = provider.GetPercipiente(TestataCorrente.Id, true);
            AnnotazioniCorrenti = provider.GetAnnotazioni(info.IdTestata);
        }
        /// <summary>
        /// Lists the current company's recipients in a dialog with its Nuovo button hidden. The
        /// assignment inside the condition stores the dialog result in PercipienteCorrente even
        /// when it is null.
        /// </summary>
        public void SelezionaPercipiente()
        {
            ListaPercipienti = provider.GetPercipienti(AziendaCorrente.Id);
            
            WPFSelezionaPercipiente Dialog = new WPFSelezionaPercipiente(this);
            ((UIElement)Dialog.Nuovo).Visibility = Visibility.Hidden;
           if ((PercipienteCorrente=Dialog.ShowDialog())!=null)
           {
               TestataCorrente = new Model.Ldtestata770();
               TestataCorrente.IdAnagrafica = PercipienteCorrente.Id;
               TestataCorrente.IdAzienda =(short) AziendaCorrente.Id;
               TestataCorrente.AnnoModello = AnnoModello;
               TestataCorrente.AnnoRedditi = AnnoRedditi;
               // The progressive comes from provider for this company, recipient and both years.
               // The new row starts at Rigo 1 with Id 0, so saving it is what creates it.
               TestataCorrente.Progressivo = provider.GetProgressivo(AziendaCorrente.Id,PercipienteCorrente.Id, AnnoRedditi, AnnoModello);
               DettaglioCorrente = new Model.Lddettaglio770();
               DettaglioCorrente.Rigo = 1;
              
               AnnotazioniCorrenti = new ObservableCollection<Model.Annotazioni770>();
               VaiADettaglio();
           }
        }

        /// <summary>
        /// Pushes the detail page and takes it from the top of the page stack with Peek. It then
        /// adds the section buttons and opens Part B.
        /// </summary>
        public void VaiADettaglio()
        {
            Libreria.InfoPage.CambiaPage<UCModellCUD770LDGestione>(ListaUC, this);
            UcModello = ListaUC.Peek() as UCModellCUD770LDGestione;
            UcModello.pannelloSezioni.AggiungiBottone("Parte B Dati Fiscali", selezionaparteb);
            UcModello.pannelloSezioni.AggiungiBottone("Parte C Dati Previdenziali", selezionapartec);
            // Only one of Part F (TFR) or Part D is offered: F when AnnoRedditi is greater than
            // AnnoAttuale, D otherwise.
            if (AnnoRedditi > AnnoAttuale)
                UcModello.pannelloSezioni.AggiungiBottone("Parte F Dati TFR", selezionapartef);
            else
            UcModello.pannelloSezioni.AggiungiBottone("Parte D Dati Assistenziali", selezionaparted);
            UcModello.pannelloSezioni.AggiungiBottone("Annotazioni", selezionaannotazioni);
            selezionaparteb();
            
        }
        private void VaiAGestione()
        {
            CaricaElencoCud();
            Libreria.InfoPage.CambiaPage<UCModelloCUD770LD>(ListaUC, this);
        }

        /// <summary>
        /// These parameterless wrappers exist so each section button can call the shared loader
        /// with its own section index.
        /// </summary>
        private void selezionaparteb()
        {
            selezionaparteb(0);
        }
        
        private void selezionapartec()
        {
            selezionaparteb(1);
        }
        private void selezionaparted()
        {
            selezionaparteb(2);
        }
        private void selezionapartef()
        {
            selezionaparteb(4);
        }
        private void selezionaannotazioni()
        {
            selezionaparteb(3);
        }
        
        /// <summary>
        /// Shared loader for every form section. The index picks the user control class and the
        /// property prefix of bridator tabs: 0 = B fiscal data, 1 = C social security, 2 = D welfare, 3
        /// = annotations ("Note"), 4 = F severance (TFR). The type is resolved by full name inside
        /// the year namespace, so a section with no class for AnnoModello comes back null from
        /// creaElemento.
        /// </summary>
        private void selezionaparteb(int pannello)
        {

            // Example: year 2024 with index 1 gives the class
            // "DichiarazioniAnnuali.Anno2024.UCDatiPrevidenziali" and the property prefix
            // "ParteC".
            string namemodello="DichiarazioniAnnuali.Anno" + AnnoModello.ToString();
            string nomepanel = "Parte";
            switch (pannello)
            {
                case 0: 
                    namemodello += ".UCDatiFiscali";
                    nomepanel += "B";
                    break;
                case 1: namemodello += ".UCDatiPrevidenziali";
                    nomepanel += "C";
                    break;
                case 2: namemodello += ".UCDatiAssistenziali";
                    nomepanel += "D";
                    break; 
                case 3: namemodello += ".UCAnnotazioni";
                    nomepanel = "Note"; break;
                    case 4: namemodello += ".UCDatiTFR";
                    nomepanel += "F";
                    break;
            }
                
                object ret = creaElemento(namemodello);
            
                // The grid is cleared before the new section is added, so only one section is
                // shown at a time.
                UcModello.grigliamodello.Children.Clear();
                UserControl p = ret as UserControl;
                UcModello.grigliamodello.Children.Add(p);
                Grid g = p.Content as Grid;
                // Only TabControls that are direct children of the section's root Grid are filled.
                // Controls nested deeper are not searched.
                foreach (var item in g.Children)
                {
                    if (item is TabControl)
                    {
                        TabControl tb = item as TabControl;
                        for (int i = 0; i < tb.Items.Count; i++)
                        {
                            
                            // Each tab's content class is the section class name followed by the
                            // tab index, e.g. "...UCDatiFiscali0". It is placed in the
                            // ScrollViewer that the section exposes as a property such as
                            // "ParteB0" or "Note0".
                            string name = namemodello + i.ToString();
                            object rettab = creaElemento(name);
                            ScrollViewer tabb = ((object)p).GetType().GetProperty(nomepanel + i.ToString()).GetValue(p,null) as ScrollViewer;
                            tabb.Content = rettab;
                        }
                    }
                }
               
            
        }
        
        
        private bool AbilitaNuovoCommand()
        {
            return AziendaCorrente!=null;
        }
        /// <summary>
        /// Does nothing when no company is selected, so the existing list is kept.
        /// </summary>
        private void CaricaElencoCud()
        {
            if (AziendaCorrente != null)
                ListaCud = provider.GetElencoCud(AziendaCorrente.Id, AnnoRedditi);

        }

        private bool AbilitaVisualizzaCommand()
        {
            return AziendaCorrente != null;
        }
       
        /// <summary>
        /// Scans every type in the DichiarazioniAnnuali assembly for an exact full-name match and
        /// creates it with its parameterless constructor. Returns null when no type matches.
        /// </summary>
        public static object creaElemento(string name)
        {
            Assembly a = Assembly.Load("DichiarazioniAnnuali");
            
            
            Type[] elementi = a.GetTypes();
            foreach (var item in elementi)
            {
                if (item.FullName == name)
                    return Activator.CreateInstance(item);
               
            }
            return null;
        }
        public void CaricaDettagli(int idtestata)
        {
            Dettagli770 = provider.GetDettagli(idtestata);
        }

        /// <summary>
        /// Takes the highest row number below the current one. For example, with rows 1, 2 and 3
        /// and row 3 current, it moves to row 2. Last() throws if no lower row exists.
        /// </summary>
        private void RigoPrecedente()
        {
            int rigoattuale = DettaglioCorrente.Rigo;
            DettaglioCorrente = Dettagli770.Where(x => x.Rigo < rigoattuale).OrderBy(x => x.Rigo).Last();
            
        }

        /// <summary>
        /// Asks provider for the SY record one progressive number lower, in the current company and
        /// income year.
        /// </summary>
        private void RigoPrecedenteSY()
        {
            int i = QuadroSYCorrente.Progressivo.Value;
            QuadroSYCorrente = provider.GetSYByRigo(i-1, AziendaCorrente.Id, AnnoRedditi);
        }

        /// <summary>
        /// Same as the previous-record step, but one progressive number higher.
        /// </summary>
        private void RigoSuccessivoSY()
        {
            int i = QuadroSYCorrente.Progressivo.Value;
            QuadroSYCorrente = provider.GetSYByRigo(i+1, AziendaCorrente.Id, AnnoRedditi);
        }
        
        /// <summary>
        /// Picks the CU with the highest progressive below the current one, then loads it in place
        /// through VediDocumento.
        /// </summary>
        private void ProgressivoPrecedente()
        {
            int prgattuale = TestataCorrente.Progressivo;
            Model.InfoCud info = ListaCud.Where(x => x.Progressivo < prgattuale).OrderBy(x => x.Progressivo).Last();
            
            
            VediDocumento(info);
        }
        #endregion
    }
}
