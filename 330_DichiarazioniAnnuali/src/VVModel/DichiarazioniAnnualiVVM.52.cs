/*
 * Drives the annual withholding-declaration section: Gestione770 fills the side panel with one
 * button per section, opens the main page and creates the commands for the list of extinct
 * entities. Each section opener hides the panel, pushes a page onto ListaUC through InfoPage and
 * calls its loader, which checks that a year-specific user control exists for AnnoRedditi + 1 and
 * then wires the commands for that page. The LA section keeps a header (TestataLACorrente), its
 * detail lines (QuadriLA) and the current line, and moves between lines by Rigo. The ST section
 * edits single rows of RighiST. Reads and writes go through provider, scoped by AziendaCorrente.Id
 * and AnnoRedditi, and lists are reloaded after each change.
 */
using Controlli;
using Controlli.Command;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica;
using Libreria;
using Libreria.GestioneTabelle;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Reflection;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.IO;
using DichiarazioniAnnuali;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Rebuilds the panel from scratch. Svuota removes the previous buttons and the empty
        /// BottoneAttivo leaves no button marked as active. The LD, LA and SS buttons are added
        /// only for an income year before 2015: 2014 gets them, 2015 does not. The commands for the
        /// extinct-entities page and ListaEstinti are set up here, after the page is pushed, so
        /// they exist before that page is opened.
        /// </summary>
        public void Gestione770()
        {
            this.Pannello.Svuota();
            if (this.Pannello.Visibility == System.Windows.Visibility.Collapsed) this.Pannello.Visibility = System.Windows.Visibility.Visible;
            this.Pannello.BottoneAttivo = "";
            this.Pannello.AggiungiBottone("Frontespizio", this.Frontespizio);
            if (this.AnnoRedditi < 2015)
            {
                this.Pannello.AggiungiBottone("Quadro LD", this.QuadroLD);
                this.Pannello.AggiungiBottone("Quadro LA", this.QuadroLA);
            }
            this.Pannello.AggiungiBottone("Quadro ST - Erario", this.QuadroST);
            this.Pannello.AggiungiBottone("Quadro ST - Add. Reg.", this.QuadroST2);
            this.Pannello.AggiungiBottone("Quadro SV", this.QuadroSV);
            this.Pannello.AggiungiBottone("Quadro SX", this.QuadroSX);
            this.Pannello.AggiungiBottone("Quadro SY", this.QuadroSY);
            if (this.AnnoRedditi < 2015) this.Pannello.AggiungiBottone("Quadro SS", this.QuadroSS);
            this.Pannello.AggiungiBottone("Soggetti Estinti", this.GesioneEstinti);
            this.Pannello.AggiungiBottone("Quadrature", this.Quadrature);
            this.Pannello.AggiungiBottone("Elenco Tributi", this.ElencoTributi);
            this.Pannello.AggiungiBottone("Elenco Dichiarazioni", this.ElencoDichiarazioni);
            this.Pannello.AggiungiBottone("File Telematico", this.FileTelematico);
            this.Pannello.AggiungiBottone("Istruzioni", this.Istruzioni);
            this.Pannello.AggiungiBottone("Modelli", this.Modelli);
            InfoPage.VediPage<UCGestione770>(this.ListaUC, this);
            NuovoEstintoCommand = new DelegateCommand(o => NuovoEstinto(), o => true);
            // Modify and delete share one rule: they are enabled only while EstintoCorrente is a
            // record that has been saved, meaning its Id is not zero.
            ModificaEstintoCommand = new DelegateCommand(o => ModificaEstinto(), o => AbilitaModificaEstinto());
            CancellaEstintoCommand = new DelegateCommand(o => CancellaEstinto(), o => AbilitaModificaEstinto());
            EsciEstintoCommand = new DelegateCommand(o =>esciquadri() , o => true);
            Esci770Command = new DelegateCommand(o => Esci770(), o => true);
            ListaEstinti = provider.GetSoggettiEstinti(AziendaCorrente.Id);
        }

        /// <summary>
        /// Builds the totals report for the current company and year and shows it as a modal
        /// dialog, with the wait cursor set for the whole run.
        /// </summary>
        public void TotaliLD()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            // Somma gli imponibili Irpef aumentati della tassazione separata 
            ObservableCollection<TotaliLD> query = provider.GetTotaliLD(AziendaCorrente.Id, AnnoRedditi);
            foreach (TotaliLD elemento in query)
            {
                // The report prints one taxable figure per row. For example, ImponibileIrpef 1000
                // and ImponibileIrpefTD 200 are printed as 1200.
                elemento.ImponibileIrpef = elemento.ImponibileIrpef.ToDecimal() + elemento.ImponibileIrpefTD.ToDecimal();
            }
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            listaparametri.Add(new ParametriReport { Nome = "Azienda", Valore = AziendaCorrente.RagionprineVane });
            listaparametri.Add(new ParametriReport { Nome = "AnnoRedditi", Valore = AnnoRedditi.ToString() });
            // The layout Totali.rdlc gets the rows together with two parameters, the company name
            // and the income year. The cursor goes back to the arrow only after the report window
            // closes.
            ElsatixRepo report = new ElsatixRepo("DichiarazioniAnnuali",query, "Totali.rdlc", listaparametri);
            report.ShowDialog();
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        public void Istruzioni()
        {
            mostrafilepdf("ISTRUZIONI.PDF");
        }

        public void Modelli()
        {
            mostrafilepdf("MODELLI.PDF");
        }

        /// <summary>
        /// Opens a PDF embedded in the assembly. It copies the PDF to the shared folder on
        /// InfoGlobali.NomeServer, under the same file name, and starts it with Varie.ProcessStart.
        /// </summary>
        private void mostrafilepdf(string modello)
        {

            Assembly assembly = Assembly.GetExecutingAssembly();
            // The resource folder follows the declaration year, which is one more than the income
            // year. For example, AnnoRedditi 2014 reads
            // DichiarazioniAnnuali.Anno2015.ISTRUZIONI.PDF.
            Stream stream = assembly.GetManifestResourceStream($"DichiarazioniAnnuali.Anno{this.AnnoRedditi + 1}.{modello}");

            string file = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\" + modello;

            // An earlier copy is deleted first. If File.Delete raises IOException, the file is
            // taken to be open in another program: a message is shown and the method stops without
            // writing.
            if (File.Exists(file))
            {
                try
                { File.Delete(file); }
                catch (IOException)
                {
                    MessageBox.Show("Il documento richiesto risulta già aperto");
                    return;
                }

            }

            // Copies byte by byte until ReadByte returns -1 at the end of the stream. The using
            // block closes the file before it is opened.
            using (FileStream writer = File.Create(file))
            {
                int next = stream.ReadByte();
                while (next != -1)
                {
                    writer.WriteByte((byte)next);
                    next = stream.ReadByte();
                }
            }
            Varie.ProcessStart(file);

        }

        public void Esci770()
        {
            // Leaving the section pops bridator page, shows the panel again and rebuilds the main
            // panel.
            InfoPage.EsciPage(ListaUC);
            this.Pannello.Visibility = System.Windows.Visibility.Visible;
            this.Pannello.BottoneAttivo = "";
            CreaPannello();
        }

        /// <summary>
        /// Follows the pattern of every section opener: it collapses the panel so the page gets the
        /// space, pushes the page onto ListaUC, then calls the loader for that section.
        /// </summary>
        public void Frontespizio()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            InfoPage.VediPage<UCFrontespizioGestione>(ListaUC, this);
            MostraFrontespizio();
        }


        /// <summary>
        /// Unlike the other openers, this one pushes no page here and hands the work to ModelliCUD.
        /// </summary>
        public void QuadroLD()
        {
            ModelliCUD();
        }

        public void QuadroLA()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            InfoPage.VediPage<UCModelloLA>(ListaUC, this);
            MostraLA();
        }

        public void QuadroST()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            InfoPage.VediPage<UCModelloSTGestione>(ListaUC, this);
            MostraST();
        }

        public void QuadroST2()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            InfoPage.VediPage<UCModelloST2Gestione>(ListaUC, this);
            MostraST2();
        }

        public void QuadroSV()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            InfoPage.VediPage<UCModelloSVGestione>(ListaUC, this);
            MostraSV();
        }

        public void QuadroSX()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            InfoPage.VediPage<UCModelloSXGestione>(ListaUC, this);
            MostraSX();
        }

        public void QuadroSY()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            InfoPage.VediPage<UCModelloSYGestione>(ListaUC, this);
            MostraSY();
        }

        public void QuadroSS()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            InfoPage.VediPage<UCModelloSSGestione>(ListaUC, this);
            MostraSS();
        }

        /// <summary>
        /// The list is read again each time the page opens, so it shows changes saved since
        /// Gestione770 loaded it.
        /// </summary>
        public void GesioneEstinti()
        {
            Pannello.Visibility = System.Windows.Visibility.Collapsed;
            InfoPage.VediPage<UCSoggettiEstinti>(ListaUC, this);
            ListaEstinti = provider.GetSoggettiEstinti(AziendaCorrente.Id);
        }

        /// <summary>
        /// An empty or cancelled input drops the new record and saves nothing. Otherwise the record
        /// is saved with AggiornaEstinto and the list is reloaded.
        /// </summary>
        public void NuovoEstinto()
        {
            EstintoCorrente = new Soggettiestinti();
            // The record belongs to the current company; bridator id is stored as Int16.
            EstintoCorrente.IdAzienda = (Int16)AziendaCorrente.Id;
            EstintoCorrente.CodiceFiscale = dialogestinto(string.Empty);
            if (string.IsNullOrEmpty(EstintoCorrente.CodiceFiscale))
            {
                EstintoCorrente = null;
                return;
            }
            provider.AggiornaEstinto(EstintoCorrente);
            ListaEstinti = provider.GetSoggettiEstinti(AziendaCorrente.Id);
        }
        private bool AbilitaModificaEstinto()
        {
            if (EstintoCorrente == null) return false;
            return EstintoCorrente.Id != 0;
        }

        /// <summary>
        /// Clearing the fiscal code in the dialog does not save an empty code. It drops the
        /// selection, and the null EstintoCorrente then disables modify and delete.
        /// </summary>
        public void ModificaEstinto()
        {
            EstintoCorrente.CodiceFiscale = dialogestinto(EstintoCorrente.CodiceFiscale);
            if (string.IsNullOrEmpty(EstintoCorrente.CodiceFiscale))
            {
                EstintoCorrente = null;
                return;
            }
            provider.AggiornaEstinto(EstintoCorrente);
            ListaEstinti = provider.GetSoggettiEstinti(AziendaCorrente.Id);
        }
        /// <summary>
        /// The delete and the reload run only after the user confirms.
        /// </summary>
        public void CancellaEstinto()
        {
            if (Varie.ConfermaCancellazione())
            {
                provider.CancellaEstinto(EstintoCorrente);
                ListaEstinti = provider.GetSoggettiEstinti(AziendaCorrente.Id);
            }
        }

        /// <summary>
        /// Shows the modal InputBox filled with the current value and returns ValoreStringa once it
        /// closes.
        /// </summary>
        private string dialogestinto(string valore)
        {
            InputBox box = new InputBox("Codice Fiscale Estinto",16);
            box.Valore = valore;
            box.ShowDialog();
            return box.ValoreStringa;
        }

        /// <summary>
        /// Uses the declaration year AnnoRedditi + 1. If that year has no UCQuadroLA, no commands
        /// are created and no list is loaded. Otherwise AnnoModello is stored, because
        /// VaiADettaglioLA later uses it to build the control.
        /// </summary>
        public void MostraLA()
        {
            int value = this.AnnoRedditi + 1;
            if (!esistemodello("LA", value)) return;
            this.AnnoModello = value;
            EsciLACommand = new DelegateCommand(o => esciquadri(), o => true);
            VisualizzaLACommand = new DelegateCommand(o => CaricaElencoLA(), o => AbilitaVisualizzaCommand());
            NuovoLACommand = new DelegateCommand(o => SelezionaPercipienteLA(), o => AbilitaNuovoCommand());
            AggiornaQuadroLACommand = new DelegateCommand(o => AggiornaQuadroLA(), o => AbilitaAggiornaQuadroLA());
            // Printing uses the same enable rule as delete, so only a saved line can be printed.
            StampaQuadroLACommand = new DelegateCommand(o => StampaSingoloQuadroLA(), o => AbilitaCancellaQuadroLA());
            CancellaQuadroLACommand = new DelegateCommand(o => CancellaQuadroLA(), o => AbilitaCancellaQuadroLA());
            EsciQuadroLACommand = new DelegateCommand(o => EsciDettaglioLA(), o => true);
            RigoPrecedenteLACommand = new DelegateCommand(o => RigoPrecedenteLA(), o => AbilitaRigoPrecedenteLA());
            RigoSuccessivoLACommand = new DelegateCommand(o => RigoSuccessivoLA(), o => AbilitaRigoSuccessivoLA());
            NuovoRigoLACommand = new DelegateCommand(o => NuovoRigoLA(), o => AbilitaNuovoRigoLA());
            RinumeraLACommand = new DelegateCommand(o => RinumeraLA(), o => true);
            AccorpaLACommand = new DelegateCommand(o => AccorpaLA(), o => true);
            CaricaElencoLA();
        }

        /// <summary>
        /// Renumbers the LA progressive numbers for the company and year, then reloads the list to
        /// show the new numbers.
        /// </summary>
        private void RinumeraLA()
        {
            provider.RinumeraProgressiviLA(AziendaCorrente.Id, AnnoRedditi);
            CaricaElencoLA();
        }

        /// <summary>
        /// Merges the LA records for the company and year, then reloads the list.
        /// </summary>
        private void AccorpaLA()
        {
            provider.AccorpaLA(AziendaCorrente.Id, AnnoRedditi);
            CaricaElencoLA();
        }

        /// <summary>
        /// Turns a section name into a control type name. "Frontespizio" and "FrontespizioCU" have
        /// their own names, and any other name becomes UCQuadro plus that name. For example, ("LA",
        /// 2015) gives DichiarazioniAnnuali.Anno2015.UCQuadroLA. The created instance is thrown
        /// away, because the call only tests whether the type exists. A TypeLoadException shows a
        /// message and returns false.
        /// </summary>
        private bool esistemodello(string quadro, int value)
        {
            string modello;
            switch (quadro)
            {
                case "Frontespizio":
                    modello = ".UCFrontespizio";
                    break;
                case "FrontespizioCU":
                    modello = ".UCFrontespizioCU";
                    break;
                default:
                    modello = ".UCQuadro" + quadro;
                    break;
            }
            object risultato = null;
            try { risultato = Activator.CreateInstance("DichiarazioniAnnuali", "DichiarazioniAnnuali.Anno" + value.ToString() + modello); }
            catch (TypeLoadException) { MessageBox.Show("Modello non disponibile per l'anno " + value.ToString()); }
            return risultato != null;
        }

        /// <summary>
        /// With no current company the list is left as it was.
        /// </summary>
        public void CaricaElencoLA()
        {
            if (this.AziendaCorrente != null) this.ListaLA = provider.GetElencoLA(this.AziendaCorrente.Id, this.AnnoRedditi);
        }

        /// <summary>
        /// The search dialog returns null when cancelled. A non-zero Id means an existing registry
        /// entry, which is loaded again in full and copied into a new Percipiente. An Id of zero
        /// opens the new-entry window filled with the fiscal code that was searched. Both paths end
        /// by creating a new header and its first line and moving to the detail page.
        /// </summary>
        public void SelezionaPercipienteLA()
        {
            WPFRicercaAnagraficaCodiceFiscale db = new WPFRicercaAnagraficaCodiceFiscale();
            Anagrafica a = db.ShowDialog();
            if (a == null) return;
            if (a.Id != 0)
            {
                a = GestioneAnagraficaProvider.GetAnagrafica(a.Id);
                PercipienteCorrente = new Percipiente();
                PercipienteCorrente.Id = a.Id;
                PercipienteCorrente.CodiceFiscale = a.CodiceFiscale;
                PercipienteCorrente.ComuneNascita = a.DescrizioneLuogoNascita;
                PercipienteCorrente.Sesso = a.Sesso;
                if (a.DataNascita.HasValue ) PercipienteCorrente.DataNascita = a.DataNascita.Value;
                // A person without RagionprineVane is shown under Cognome and Nome, joined by a
                // space.
                if (!string.IsNullOrEmpty(a.RagionprineVane)) PercipienteCorrente.RagionprineVane = a.RagionprineVane;
                else PercipienteCorrente.RagionprineVane = a.Cognome + " " + a.Nome;
            } else
            {
                // Inserimento nuova anagrafica
                GestioneAnagrafica.Model.Anagrafica Anagraficacorrente = new GestioneAnagrafica.Model.Anagrafica();
                Anagraficacorrente.CodiceFiscale = a.CodiceFiscale;
                // The entry window hosts a UCAnagraficaPG whose combo boxes are filled from shared
                // tables and comune lists. For citizenship, the nation whose CodiceCatastale is
                // "Z000" is left out.
                WPFNuovaAnagrafica window = new WPFNuovaAnagrafica(Anagraficacorrente);
                UCAnagraficaPG UC = new UCAnagraficaPG();
                window.stkanagrafica.Children.Add(UC);
                UC.CmbSesso.ItemsSource = GestoreTabelle.GetTabelle("SESSO");
                UC.CmbComuneNascita.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
                UC.CmbComuneDomicilio.ItemsSource = RicercaComuneProvider.ListaComuni;
                UC.CmbComuneLegale.ItemsSource = RicercaComuneProvider.ListaComuni;
                UC.CmbTipoindirizzo.ItemsSource = GestoreTabelle.GetTabelle(TabelleGestioneAnagrafica.TIPOINDIRIZZO);
                UC.CmbTiposoggetto.ItemsSource = GestoreTabelle.GetTabelle(TabelleGestioneAnagrafica.TIPOSOGGETTO);
                UC.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni().Where(x => x.CodiceCatastale != "Z000");
                window.WindowStartupLocation = WindowStartupLocation.CenterOwner;
                window.ShowDialog();
                if (Anagraficacorrente == null) return;
                PercipienteCorrente = new Percipiente();
                PercipienteCorrente.Id = Anagraficacorrente.Id;
                PercipienteCorrente.CodiceFiscale = Anagraficacorrente.CodiceFiscale;
                if (PercipienteCorrente.ComuneNascita != null) PercipienteCorrente.ComuneNascita = RicercaComuneProvider.GetComune(Anagraficacorrente.LuogoNascita).Descrizione;
                this.percipientecorrente.RagionprineVane = Anagraficacorrente.RagionprineVane;
                if (Anagraficacorrente.DataNascita.HasValue) this.percipientecorrente.DataNascita = Anagraficacorrente.DataNascita.Value;
                PercipienteCorrente.Sesso = Anagraficacorrente.Sesso;
            }
            // The header ties the payee to the current company and income year.
            TestataLACorrente = new Latestata770();
            TestataLACorrente.IdAnagrafica = PercipienteCorrente.Id;
            TestataLACorrente.IdAzienda = (Int16)AziendaCorrente.Id;
            TestataLACorrente.Anno = this.AnnoRedditi;
            // A new header gets the next progressive number for this payee, company and year, and
            // bridator first detail line is line 1.
            TestataLACorrente.Progressivo = provider.GetProgressivoLA(AziendaCorrente.Id, PercipienteCorrente.Id, AnnoRedditi);
            QuadroLACorrente = new Ladettaglio770();
            QuadroLACorrente.Rigo = 1;
            VaiADettaglioLA();
        }

        /// <summary>
        /// Saving is enabled only once the current line has a Causale.
        /// </summary>
        private bool AbilitaAggiornaQuadroLA()
        {
            return QuadroLACorrente != null && QuadroLACorrente.Causale != null;
        }

        /// <summary>
        /// Saves the header and the line, refreshes the frontispiece data for the company and year,
        /// and reloads the lines. It then finds the line it was on: first by the Id held before the
        /// save, then by its Rigo, and if both fail, the first line. A line that was new had Id 0
        /// before saving, so unless a reloaded line still has Id 0, it is found by its Rigo.
        /// </summary>
        public void AggiornaQuadroLA()
        {
            Int32 iddettaglio = QuadroLACorrente.Id;
            Int32 rigo = QuadroLACorrente.Rigo;
            provider.AggiornaQuadroLA(TestataLACorrente, QuadroLACorrente);
            provider.AcquisizioneFrontespizioCU(TestataLACorrente.IdAzienda, AnnoRedditi);
            this.QuadriLA = provider.GetQuadriLA(TestataLACorrente.Id);
            QuadroLACorrente = QuadriLA.FirstOrDefault(x => x.Id == iddettaglio);
            if (QuadroLACorrente == null) QuadroLACorrente = QuadriLA.FirstOrDefault(x => x.Rigo == rigo);
            if (QuadroLACorrente == null) QuadroLACorrente = QuadriLA.First();
        }

        private void CancellaQuadroLA()
        {
            if (Varie.ConfermaCancellazione())
            {
                provider.CancellaQuadroLA(QuadroLACorrente);
                provider.AcquisizioneFrontespizioCU(TestataLACorrente.IdAzienda, AnnoRedditi);
                if (QuadriLA.Count == 1)
                {
                    EsciDettaglioLA();
                }
                else
                {
                    provider.RinumeraRighiLA(TestataLACorrente.Id);
                    this.QuadriLA = provider.GetQuadriLA(TestataLACorrente.Id);
                    this.QuadroLACorrente = QuadriLA.OrderBy(x => x.Rigo).First() ;
                }
                this.DescrizioneRigo = "RIGO " + this.QuadroLACorrente.Rigo.ToString() + " DI " + this.QuadriLA.Count.ToString();
            }
        }

        private bool AbilitaCancellaQuadroLA()
        {
            if (QuadroLACorrente == null) return false;
            return QuadroLACorrente.Id != 0;
        }

        /// <summary>
        /// Reloads the LA list for the company and year and swaps the top page back to the list
        /// page.
        /// </summary>
        public void EsciDettaglioLA()
        {
            this.ListaLA = provider.GetElencoLA(this.AziendaCorrente.Id, this.AnnoRedditi);
            InfoPage.CambiaPage<UCModelloLA>(ListaUC, this);
        }

        /// <summary>
        /// Going back is possible while the current line is above Rigo 1.
        /// </summary>
        private bool AbilitaRigoPrecedenteLA()
        {
            if (this.QuadriLA == null) return false;
            return this.QuadriLA.Count > 0 && this.QuadroLACorrente.Rigo > 1;
        }

        /// <summary>
        /// Going forward is possible while the current Rigo is below the highest Rigo in QuadriLA.
        /// </summary>
        private bool AbilitaRigoSuccessivoLA()
        {
            if (this.QuadriLA == null) return false;
            return this.QuadriLA.Count > 0 && this.QuadroLACorrente.Rigo < this.QuadriLA.Max(x => x.Rigo);
        }

        public void RigoPrecedenteLA()
        {
            Int16 rigoattuale = this.QuadroLACorrente.Rigo;
            this.QuadroLACorrente = QuadriLA.Where(x => x.Rigo < rigoattuale).OrderBy(x => x.Rigo).Last();
            this.DescrizioneRigo = "RIGO " + this.QuadroLACorrente.Rigo.ToString() + " DI " + this.QuadriLA.Count.ToString();
        }

        public void RigoSuccessivoLA()
        {
            Int16 rigoattuale = this.QuadroLACorrente.Rigo;
            this.QuadroLACorrente = QuadriLA.Where(x => x.Rigo > rigoattuale).OrderBy(x => x.Rigo).First();
            this.DescrizioneRigo = "RIGO " + this.QuadroLACorrente.Rigo.ToString() + " DI " + this.QuadriLA.Count.ToString();
        }

        /// <summary>
        /// A new line can be added only after the current line has been saved.
        /// </summary>
        public Boolean AbilitaNuovoRigoLA()
        {
            return QuadroLACorrente.Id != 0;
        }

        public void NuovoRigoLA()
        {
            QuadroLACorrente = new Ladettaglio770();
            QuadroLACorrente.IdTestata = this.TestataLACorrente.Id;
            QuadroLACorrente.Rigo = (Int16)(QuadriLA.Max(x => x.Rigo) + 1);
            QuadriLA.Add(QuadroLACorrente);
            this.DescrizioneRigo = "RIGO " + this.QuadroLACorrente.Rigo.ToString() + " DI " + this.QuadriLA.Count.ToString();
        }

        /// <summary>
        /// Replaces the top page with the LA detail page. It then builds the UCQuadroLA for
        /// AnnoModello and places it in that page's svmodello, so AnnoModello must already be set
        /// by MostraLA.
        /// </summary>
        public void VaiADettaglioLA()
        {
            InfoPage.CambiaPage<UCModelloLAGestione>(ListaUC, this);
            UCModelloLAGestione UCL = ListaUC.Peek() as UCModelloLAGestione;
            string modello = "DichiarazioniAnnuali.Anno" + AnnoModello.ToString() + ".UCQuadroLA";
            object elemento = creaElemento(modello);
            UserControl QuadroAttivo = elemento as UserControl;
            UCL.svmodello.Content = QuadroAttivo;
        }

        /// <summary>
        /// Loads the header, its lines and the payee, all through the IdTestata held in InfoCud,
        /// and then opens the detail page.
        /// </summary>
        public void CaricaDocumentoLA(InfoCud info)
        {
            TestataLACorrente = provider.GetTestataLA(info.IdTestata);
            QuadriLA = provider.GetQuadriLA(info.IdTestata);
            // A document always opens on bridator lowest line number, whatever order the lines come
            // back from the provider.
            this.QuadroLACorrente = QuadriLA.OrderBy(x => x.Rigo).First();
            this.PercipienteCorrente = provider.GetPercipienteLA(info.IdTestata);
            this.VaiADettaglioLA();
        }

        /// <summary>
        /// Uses the same year check as MostraLA. It then builds the year-specific ST control and
        /// adds it to grigliamodello of the page on top of ListaUC. QuadroST pushes that page just
        /// before this call, so the cast finds it. ModificaST is set to false, so the section opens
        /// without a row in editing.
        /// </summary>
        public void MostraST()
        {
            int value = this.AnnoRedditi + 1;
            if (!esistemodello("ST", value)) return;
            this.AnnoModello = value;
            EsciQuadroSTCommand = new DelegateCommand(o => esciquadri(), o => true);
            VisualizzaSTCommand = new DelegateCommand(o => CaricaElencoST(), o => AbilitaVisualizzaCommand());
            NuovoRigoSTCommand = new DelegateCommand(o => NuovoRigoST(), o => true);
            AggiornaRigoSTCommand = new DelegateCommand(o => AggiornaRigoST(), o => AbilitaAggiornaRigoST());
            CancellaRigoSTCommand = new DelegateCommand(o => CancellaRigoST(), o => AbilitaCancellaRigoST());
            RinumeraRigoSTCommand = new DelegateCommand(o => RinumeraRigoST(), o => AbilitaDateST());
            DateSTCommand = new DelegateCommand(o => DateST(), o => AbilitaDateST());
            UCModelloSTGestione UMS = ListaUC.Peek() as UCModelloSTGestione;
            string modello = "DichiarazioniAnnuali.Anno" + AnnoModello.ToString() + ".UCQuadroST";
            object elemento = creaElemento(modello);
            this.QuadroAttivo = elemento as UserControl;
            // The year-specific control is bound to this view model through bridator public "model"
            // property, set by reflection because the type is only known at run time.
            this.QuadroAttivo.GetType().GetProperty("model").SetValue(this.QuadroAttivo, this, null);
            UMS.grigliamodello.Children.Add(QuadroAttivo);
            CaricaElencoST();
            ModificaST = false;
        }

        /// <summary>
        /// Renumbering and standard dates are enabled only once ST rows have been loaded.
        /// </summary>
        public Boolean AbilitaDateST()
        {
            if (this.RighiST == null) return false;
            return ( this.RighiST.Count > 0);
        }

        /// <summary>
        /// Answering No limits the standard dates to the current company, and Yes passes a null id
        /// to cover every company. The list is then reloaded.
        /// </summary>
        public void DateST()
        {
            Nullable<Int32> id = null;
            MessageBoxResult risposta = MessageBox.Show("Tutte le aziende?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            if (risposta == MessageBoxResult.No ) id = this.AziendaCorrente.Id;
            provider.DateStandard("ST", id, AnnoRedditi);
            CaricaElencoST();
        }

        /// <summary>
        /// This question is the reverse of the one in DateST: Yes renumbers only the current
        /// company and No passes null. The list is not reloaded here.
        /// </summary>
        public void RinumeraRigoST()
        {
            MessageBoxResult risposta = MessageBox.Show("Singola azienda?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
            if (risposta == MessageBoxResult.Yes) provider.RiordinaProgressiviST(this.AziendaCorrente.Id, AnnoRedditi);
            else provider.RiordinaProgressiviST(null, AnnoRedditi);

        }


        public void CaricaElencoST()
        {
            if (this.AziendaCorrente != null) this.RighiST = provider.GetElencoST(this.AziendaCorrente.Id, this.AnnoRedditi );
        }

        /// <summary>
        /// Starts a new row in editing mode, with the company and year already set, and then calls
        /// daifocus.
        /// </summary>
        public void NuovoRigoST()
        {
            ModificaST = true;
            RigoSTCorrente = new Model.Quadrost();
            this.RigoSTCorrente.IdAzienda = (Int16)this.AziendaCorrente.Id;
            this.RigoSTCorrente.Anno = this.AnnoRedditi;
            daifocus();
        }

        private bool AbilitaAggiornaRigoST()
        {
            return this.RigoSTCorrente != null;
        }

        /// <summary>
        /// A row without CodiceTributo is not saved, and a message asks for it. A valid row is
        /// saved and the data is reloaded through ricaricadatist.
        /// </summary>
        public void AggiornaRigoST()
        {
            if (string.IsNullOrEmpty(this.RigoSTCorrente.CodiceTributo))
            {
                MessageBox.Show("Impostare il codice tributo");
                return;
            }
            provider.AggiornaRigoST(this.RigoSTCorrente);
            ricaricadatist();
        }

        /// <summary>
        /// Only a row that has already been saved, with an Id other than zero, can be deleted.
        /// </summary>
        public Boolean AbilitaCancellaRigoST()
        {
            if (this.RigoSTCorrente == null) return false;
            return this.RigoSTCorrente.Id != 0;
        }

        public void CancellaRigoST()
        {
            if (Varie.ConfermaCancellazione())
            {
                provider.CancellaRigoST(RigoSTCorrente);
                ricaricadatist();
            }
        }

        /// <summary>
        /// A new SY line can be added only after the current one has been saved.
        /// </summary>
        private Boolean AbilitaNuovoRigoSY()
        {
            return QuadroSYCorrente.Id != 0;
        }

    }
}
