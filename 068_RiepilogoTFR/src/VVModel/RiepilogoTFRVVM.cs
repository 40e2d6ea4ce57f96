/*
 * Drives the TFR summary page and print. The constructor fills the company, print-type and
 * sort-order lists and seeds GestioneRiepilogoTFR with the current month, year and defaults.
 * Choosing a company pushes it into InfoGlobali, refreshes users and reloads the employee list.
 * StampaCommand either builds a PDM Excel file straight away (code "X") or runs
 * CaricaStampaRiepilogoTFR on a separate STA thread. That method fetches rows through the provider
 * using the shared GestioneRiepilogoTFR, builds header parameters for each print type and opens or
 * exports the report. It toggles btnIsEnabled and Riga while it works.
 */
using Controlli.Command;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using Main.DataAccess;
using RiepilogoTFR.DataAccess;
using RiepilogoTFR.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows;
using System.Windows.Input;

namespace RiepilogoTFR.VVModel
{
    public class RiepilogoTFRVVM : ZENRELORModel
    {
        /// <summary>
        /// Data source shared by the printing, employee loading and Excel export methods. It is
        /// also handed to the provider calls together with this view model.
        /// </summary>
        private RiepilogoTFRProvider provider;
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }
        
        private Aziende aziendacorrente;
        /// <summary>
        /// The setter reads Id and RagionprineVane from the new value whenever it differs from the
        /// stored selection, so the value must be non-null in that case.
        /// </summary>
        public Aziende AziendaCorrente { 
            get { return aziendacorrente; } 
            set 
            {
                aziendacorrente = value;
                // Side effects run only when the value differs from GestioneRiepilogoTFR.Azienda.
                // Assigning the company that is already selected just raises the notification.
                if (AziendaCorrente != GestioneRiepilogoTFR.Azienda)
                {
                    // The Id is narrowed to short for InfoGlobali, so it has to fit in that range.
                    InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;
                    InfoGlobali.AziendaCorrente = AziendaCorrente.RagionprineVane;
                    CambioAziendaProvider provider = new CambioAziendaProvider();
                    provider.AggiornaUtenti();
                    GestioneRiepilogoTFR.Azienda = AziendaCorrente;
                    // This must come after the assignment above, because CaricaDipendenti reads
                    // GestioneRiepilogoTFR.Azienda.Id.
                    CaricaDipendenti();

                }

                OnPropertyChanged("AziendaCorrente"); 
            }
        }

        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
        }

        private GestioneRiepilogoTFR gestioneriepilogotfr;
        public GestioneRiepilogoTFR GestioneRiepilogoTFR { get { return gestioneriepilogotfr; } set { gestioneriepilogotfr = value; OnPropertyChanged("GestioneRiepilogoTFR"); } }

        private ObservableCollection<RiepilogoTFR.Model.RiepilogoTFR> listariepilogoTFR;
        public ObservableCollection<RiepilogoTFR.Model.RiepilogoTFR> ListaRiepilogoTFR { get { return listariepilogoTFR; } set { listariepilogoTFR = value; OnPropertyChanged("ListaRiepilogoTFR"); } }
        
        private Tabelle tipostampacorrente;
        /// <summary>
        /// Copies a changed type into GestioneRiepilogoTFR and recomputes the visibility of the
        /// employee picker. For example, "T" gives Hidden, while "P" and "PS" give Visible because
        /// both start with "P". A null type also leaves it Hidden.
        /// </summary>
        public Tabelle TipoStampaCorrente 
        {
            get { return tipostampacorrente; }
            set 
            {
                tipostampacorrente = value;
                if (TipoStampaCorrente != GestioneRiepilogoTFR.TipoStampa)
                {
                    GestioneRiepilogoTFR.TipoStampa = TipoStampaCorrente;
                    DipendenteVisibility = Visibility.Hidden;
                    if ((GestioneRiepilogoTFR.TipoStampa != null) &&
                         (GestioneRiepilogoTFR.TipoStampa.Codice.StartsWith("P")))
                        DipendenteVisibility = Visibility.Visible;
                }
                OnPropertyChanged("TipoStampaCorrente"); 
            }
        }
        
        private ObservableCollection<Tabelle> listatipistampa;
        public ObservableCollection<Tabelle> ListaTipiStampa { get { return listatipistampa; } set { listatipistampa = value; OnPropertyChanged("ListaTipiStampa"); } }
        
        private ObservableCollection<Model.Dipendenti> listadipendenti;
        public ObservableCollection<Model.Dipendenti> ListaDipendenti { get { return listadipendenti; } set { listadipendenti = value; OnPropertyChanged("ListaDipendenti"); } }

        private Visibility dipendentevisibility;
        public Visibility DipendenteVisibility { get { return dipendentevisibility; } set { dipendentevisibility = value; OnPropertyChanged("DipendenteVisibility"); } }

        /// <summary>
        /// Progress text. It is set to "Inizio calcolo" before the provider call and cleared
        /// afterwards.
        /// </summary>
        private string riga;
        public string Riga { get { return riga; } set { riga = value; OnPropertyChanged("Riga"); } }

        /// <summary>
        /// Set to false for the length of CaricaStampaRiepilogoTFR and back to true at its end,
        /// including when no rows come back.
        /// </summary>
        private bool btnisenabled;
        public bool btnIsEnabled { get { return btnisenabled; } set { btnisenabled = value; OnPropertyChanged("btnIsEnabled"); } }

        /// <summary>
        /// When true, the report is exported to PDF in the shared StampeExport folder instead of
        /// being shown in a dialog. The constructor starts it as false.
        /// </summary>
        private bool swrichiamostampaesterno;
        public bool swRichiamoStampaEsterno { get { return swrichiamostampaesterno; } set { swrichiamostampaesterno = value; OnPropertyChanged("swRichiamoStampaEsterno"); } }
        
        private ObservableCollection<Tabelle> listaordinestampa;
        public ObservableCollection<Tabelle> ListaOrdineStampa { get { return listaordinestampa; } set { listaordinestampa = value; OnPropertyChanged("ListaOrdineStampa"); } }

        /// <summary>
        /// The order matters here: GestioneRiepilogoTFR has to exist before TipoStampaCorrente or
        /// AziendaCorrente is set, because both setters compare with bridator properties.
        /// </summary>
        public RiepilogoTFRVVM(RiepilogoTFRProvider provider)
        {
            this.provider = provider;
            int mesecorrente, annocorrente;

            // Fills the local month and year that seed the selection below.
            Libreria.InfoGlobali.MeseAnnoCorrente(out mesecorrente, out annocorrente, true);

            ListaAziende = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAziende();          

            // Both commands report that they can always execute.
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            StampaCommand = new DelegateCommand(o => StampaRiepilogoTFR(), o => true);

            GestioneRiepilogoTFR = new GestioneRiepilogoTFR();

            GestioneRiepilogoTFR.MeseCorrente = mesecorrente;
            GestioneRiepilogoTFR.AnnoCorrente = annocorrente;

            ListaTipiStampa = new ObservableCollection<Tabelle>();
            ListaTipiStampa.Add(new Tabelle() { Codice = "T", Descrizione = "Tabulato" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "P", Descrizione = "Prospetto individuale" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "PS", Descrizione = "Prospetto individuale storico" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "F", Descrizione = "Tabulato fondo tesoreria" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "D", Descrizione = "Tabulato destinazione quote" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "L", Descrizione = "Tabulato escluso licenziati" });
            ListaTipiStampa.Add(new Tabelle() { Codice = "S", Descrizione = "Tabulato impiegati/operai" });
            // The "X" Excel option is added only for licence "28", or in debug mode during one
            // fixed month.
            if ((InfoGlobali.LicenzaUso == "28") || ((InfoGlobali.ModalitaDebug && DateTime.Now.Year == 2021 && DateTime.Now.Month == 4)))
                ListaTipiStampa.Add(new Tabelle() { Codice = "X", Descrizione = "File Excel PDM" });

            // Assigned through the property rather than the field so that its setter runs. That
            // copies "T" into GestioneRiepilogoTFR.TipoStampa and hides the employee picker.
            TipoStampaCorrente = ListaTipiStampa.First();

            DipendenteVisibility = Visibility.Hidden;

            btnIsEnabled = true;
            
            ListaOrdineStampa = new ObservableCollection<Tabelle>();
            ListaOrdineStampa.Add(new Tabelle() { Codice = "A", Descrizione = "Alfabetica" });
            ListaOrdineStampa.Add(new Tabelle() { Codice = "P", Descrizione = "Progressivo assunzione" });
            // The sort order goes directly into the selection, defaulting to "A" (Alfabetica). No
            // view model property mirrors it.
            GestioneRiepilogoTFR.OrdineStampa = ListaOrdineStampa.First();


            swRichiamoStampaEsterno = false;
        }
        
        /// <summary>
        /// Opens the company search dialog. Cancelling (a null result) changes nothing. Otherwise
        /// the chosen company's Id and name go into InfoGlobali and users are refreshed, but
        /// AziendaCorrente and ListaDipendenti are not assigned here.
        /// </summary>
        public void RicercaAziende()
        {
            GestioneAnagrafica.WPFRicercaAzienda ric = new GestioneAnagrafica.WPFRicercaAzienda();
            Aziende azi = ric.ShowDialog();

            if (azi == null)
                return;

            InfoGlobali.IdAziendaCorrente = (short)azi.Id;
            InfoGlobali.AziendaCorrente = azi.RagionprineVane;
            CambioAziendaProvider provider = new CambioAziendaProvider();
            provider.AggiornaUtenti();
        }

        
        /// <summary>
        /// Code "X" writes the Excel file on the calling thread and stops there. Every other code
        /// starts a new thread, so the caller does not wait for the calculation.
        /// </summary>
        private void StampaRiepilogoTFR()
        {
            if (GestioneRiepilogoTFR.TipoStampa.Codice == "X")
            {
                FileExcelPDM();
                return;
            }

            Thread thread = new Thread(delegate ()
            {
                CaricaStampaRiepilogoTFR();
            });

            // STA is needed because the load ends by opening report windows, which WPF creates
            // only on STA threads.
            thread.SetApartmentState(ApartmentState.STA);
            thread.Start();
        }
        
        public void CaricaStampaRiepilogoTFR()
        {
            btnIsEnabled = false;

            // Non-"P" prints drop any chosen employee, so only "P" and "PS" carry one into the
            // provider call.
            if ((GestioneRiepilogoTFR.TipoStampa != null) &&
                (!GestioneRiepilogoTFR.TipoStampa.Codice.StartsWith("P")))
                GestioneRiepilogoTFR.Dipendente = null;
            
           
            Riga = "Inizio calcolo";
            // The provider receives the whole selection plus this view model and returns the rows
            // for every branch below.
            ListaRiepilogoTFR = provider.GetRiepilogoTFR(GestioneRiepilogoTFR,this);
            Riga = string.Empty;

            // An empty result prints nothing, and the method goes straight to re-enabling the
            // button.
            if (ListaRiepilogoTFR.Count() > 0)
            {
                List<Main.ParametriReport> lstparametri = new List<Main.ParametriReport>();
                string nomereport = string.Empty;

                Main.ParametriReport intestazione = new Main.ParametriReport();
                intestazione.Nome = "Intestazione";

                // Each code sets the header text and the report file. "X" never reaches this
                // switch because StampaRiepilogoTFR handles it earlier. Any other unlisted code
                // leaves nomereport empty and still adds the headers below.
                switch (GestioneRiepilogoTFR.TipoStampa.Codice)
                {
                    case "T":
                    case "L":
                        intestazione.Valore = "Riepilogo annuale del T.F.R. al mese di " + InfoGlobali.DescrizioneMese(GestioneRiepilogoTFR.MeseCorrente) + " " +
                                               GestioneRiepilogoTFR.AnnoCorrente.ToString();
                        nomereport = "RiepilogoTFR.rdlc";
                        Main.ParametriReport intestazione2 = new Main.ParametriReport();
                        intestazione2.Nome = "Intestazione2";

                        // Only a December print fills Intestazione2 with the three substitute-tax
                        // amounts. In other months Intestazione2 is still added but has no Valore
                        // set.
                        if (GestioneRiepilogoTFR.MeseCorrente == 12)
                        {
                            decimal impsost1712, impsost1713, impsost1629;

                            provider.Get17121713RiepilogoTFR(GestioneRiepilogoTFR.Azienda.Id, GestioneRiepilogoTFR.AnnoCorrente, out impsost1712, out impsost1713, out impsost1629);

                            intestazione2.Valore = "Imp.sost.: Acconto(1712) " + impsost1712.ToString() + 
                                                   " - Saldo(1713) " + impsost1713.ToString() + 
                                                   " - Saldo a credito(1629) " + impsost1629.ToString();
                        }

                        lstparametri.Add(intestazione2);
                        break;

                    case "P":
                        intestazione.Valore = "Prospetto individuale competenze di fine rapporto al mese di " + InfoGlobali.DescrizioneMese(GestioneRiepilogoTFR.MeseCorrente) + " " +
                                               GestioneRiepilogoTFR.AnnoCorrente.ToString();
                        nomereport = "RiepilogoTFRProspetto.rdlc";
                        break;

                    case "PS":
                        intestazione.Valore = "Prospetto storico individuale competenze di fine rapporto al mese di " + InfoGlobali.DescrizioneMese(GestioneRiepilogoTFR.MeseCorrente) + " " +
                                               GestioneRiepilogoTFR.AnnoCorrente.ToString();
                        nomereport = "RiepilogoTFRProspettoStorico.rdlc";
                        break;

                    case "F":
                        intestazione.Valore = "Riepilogo quote versate al fondo annuale del T.F.R. al mese di " + InfoGlobali.DescrizioneMese(GestioneRiepilogoTFR.MeseCorrente) + " " +
                                               GestioneRiepilogoTFR.AnnoCorrente.ToString();
                        nomereport = "RiepilogoTFRTesoreria.rdlc";
                        break;

                    case "D":
                        intestazione.Valore = "Riepilogo quote di accantonamento del mese di " + InfoGlobali.DescrizioneMese(GestioneRiepilogoTFR.MeseCorrente) + " " +
                                               GestioneRiepilogoTFR.AnnoCorrente.ToString();
                        nomereport = "RiepilogoTFRTesoreriaDestQuote.rdlc";
                        break;

                    case "S":
                        // For "S", rows without a TipoQualifica are removed. The list is replaced
                        // with a new collection, which raises the property change, before the
                        // header is built.
                        ListaRiepilogoTFR = new ObservableCollection<Model.RiepilogoTFR>(ListaRiepilogoTFR.Where(x => x.TipoQualifica != null).ToList());
                        intestazione.Valore = "Riepilogo annuale del T.F.R. impiegati/operai al mese di " + InfoGlobali.DescrizioneMese(GestioneRiepilogoTFR.MeseCorrente) + " " +
                                               GestioneRiepilogoTFR.AnnoCorrente.ToString();
                        nomereport = "RiepilogoTFRImpiegatiOperai.rdlc";
                        break;

                    default:
                        break;
                }

                // Intestazione is always added, while Intestazione2 is added only for "T" and "L".
                // As a result the parameter list holds two entries for most codes and three for
                // "T" and "L".
                lstparametri.Add(intestazione);

                Main.ParametriReport intestazione1 = new Main.ParametriReport();
                intestazione1.Nome = "Intestazione1";
                intestazione1.Valore = "Azienda " + GestioneRiepilogoTFR.Azienda.RagionprineVane;
                // Licence "21" puts the company code before the name, for example "Azienda 12 "
                // followed by the name.
                if (InfoGlobali.LicenzaUso == "21")
                    intestazione1.Valore = "Azienda " + GestioneRiepilogoTFR.Azienda.Codice.ToString() + " " + GestioneRiepilogoTFR.Azienda.RagionprineVane;

                lstparametri.Add(intestazione1);


                // The external mode builds a UNC path of the form
                // \\server\share\StampeExport\Azienda NNNN\YYYY, with the company code and year
                // padded to four digits. For example, company code 12 becomes "Azienda 0012".
                if (swRichiamoStampaEsterno)
                {
                    ElsatixRepo rpt2 = new ElsatixRepo(ListaRiepilogoTFR, nomereport, lstparametri);
                    rpt2.NomeExport = "RiepilogoTFR";
                    rpt2.PathExport = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport\" + "Azienda " + GestioneRiepilogoTFR.Azienda.Codice.ToString("0000") + @"\" + GestioneRiepilogoTFR.AnnoCorrente.ToString("0000");
                    rpt2.ShowPDF();
                    rpt2.Close();
                }
                else if (GestioneRiepilogoTFR.TipoStampa.Codice != "PS")
                {
                    ElsatixRepo rpt = new ElsatixRepo(ListaRiepilogoTFR, nomereport, lstparametri);
                    rpt.ShowDialog();
                }
                else
                {
                    // "PS" needs two data sources: the TFR rows, and the advance history fetched
                    // through the provider. Both go to the report as one object list, with a
                    // separate list holding the name "RiepilogoTFRProspettoStoricoAnticipazioni".
                    ObservableCollection<object> listaogg = new ObservableCollection<object>();
                    listaogg.Add(ListaRiepilogoTFR);

                    ObservableCollection<StoricoAnticipazioni> listaant = provider.GetStoricoAnticipazioni(this);
                    listaogg.Add(listaant);

                    ObservableCollection<object> lstconnnul = new ObservableCollection<object>();
                    lstconnnul.Add("RiepilogoTFRProspettoStoricoAnticipazioni");

                    ElsatixRepo rpt = new ElsatixRepo("RiepilogoTFR", listaogg, nomereport, lstparametri,true,lstconnnul);
                    rpt.ShowDialog();
                }
            }

            btnIsEnabled = true;
        }
        
        /// <summary>
        /// Uses the company already stored in GestioneRiepilogoTFR, so that company must be set
        /// before this is called.
        /// </summary>
        private void CaricaDipendenti()
        {
            ListaDipendenti = provider.GetCaricaDipendenti(GestioneRiepilogoTFR.Azienda.Id);
        }

        private void ChiudiPage()
        {
            Libreria.InfoGlobali.ChiudiPagina("RiepilogoTFR");
        }

        /// <summary>
        /// Loads the PDM rows for the selected company and year under a wait cursor, and opens a
        /// workbook at PDM_&lt;code&gt;.xlsx next to the executing assembly. It then asks the user
        /// where to save. An empty answer skips writing and the message. Otherwise it writes the
        /// headers and one row per record on sheet 1 and the totals on sheet 2, saves to the chosen
        /// name, and deletes the file next to the assembly if the chosen name is different.
        /// </summary>
        private void FileExcelPDM()
        {
            Cursor cr = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;

            ObservableCollection<Model.TracciatoPDM> listatracciato = provider.CaricaDatiPDM(GestioneRiepilogoTFR.Azienda.Id, GestioneRiepilogoTFR.AnnoCorrente);

            Assembly MyAssembly = this.GetType().Assembly;
            string path = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);

            string nomefile = "PDM_" + AziendaCorrente.Codice.ToString();
            string filetosave = path + @"\" + nomefile + ".xlsx";

            Libreria.FunzioniExcel f = new Libreria.FunzioniExcel(filetosave, true);
            // The default cursor comes back while the save dialog is open, and the wait cursor
            // returns only if a name is chosen.
            Mouse.OverrideCursor = cr;
            string nomefilesalvato = Libreria.Varie.SalvaFile(path, nomefile, "xlsx");

            if (!string.IsNullOrEmpty(nomefilesalvato))
            {
                Int32 cont = 0;
                string indice;

                Mouse.OverrideCursor = Cursors.Wait;

                f.CambiaFoglio(1);
                f.ScriviCella("A1", "Matricola");
                f.ScriviCella("B1", "Sesso");
                f.ScriviCella("C1", "Data di nascita");
                f.ScriviCella("D1", "Data inizio maturazione TFR");
                f.ScriviCella("E1", "Anzianità pregressa");
                f.ScriviCella("F1", "Qualifica");
                f.ScriviCella("G1", "Retribuzione utile TFR");
                f.ScriviCella("H1", "TFR in azienda");
                f.ScriviCella("I1", "Previdenza/Tesoreria");
                f.ScriviCella("J1", "Percentuale versato a previdenza compl.");
                f.ScriviCella("K1", "Anticipazioni richieste");
                f.ScriviCella("L1", "Tipologia di contratto");
                f.ScriviCella("M1", "Transfer in");

                // Sheet 2 gets fixed labels, with the totals below placed beside them: B3 next to
                // "Anticipi" and B4 next to "Cessazioni".
                f.CambiaFoglio(2);
                f.ScriviCella("B2", "TFR erogato");
                f.ScriviCella("A3", "Anticipi");
                f.ScriviCella("A4", "Cessazioni");
                f.CambiaFoglio(1);

                foreach (Model.TracciatoPDM tr in listatracciato)
                {
                    cont++;

                    f.CambiaFoglio(1);
                    // Row 1 holds the headers, so the first record goes to row 2 and the third
                    // record to row 4 (cont 3 plus 1).
                    indice = (cont + 1).ToString();

                    f.ScriviCella("A" + indice, tr.Matricola);
                    f.ScriviCella("B" + indice, tr.Sesso);
                    // Birth date and historic hire date are written as left-aligned short-date
                    // text, and only when they are neither null nor zero. The hire date in column
                    // D is always written.
                    if (!tr.DataNascita.IsNullOrZero())
                    {
                        f.ScriviCellaTesto("C" + indice, tr.DataNascita.Value.ToShortDateString());
                        f.AllineamentoCella("C" + indice, "L");
                    }
                    f.ScriviCellaTesto("D" + indice, tr.Assunzione.ToShortDateString());
                    f.AllineamentoCella("D" + indice, "L");
                    if (!tr.AssunzioneStorica.IsNullOrZero())
                    {
                        f.ScriviCellaTesto("E" + indice, tr.AssunzioneStorica.Value.ToShortDateString());
                        f.AllineamentoCella("E" + indice, "L");
                    }
                    f.ScriviCella("F" + indice, tr.Qualifica);
                    f.ScriviCella("G" + indice, tr.RetribuzioneUtile);
                    f.ScriviCella("H" + indice, tr.TfrAl);
                    f.ScriviCella("I" + indice, tr.PrevidenzaTesoreria);
                    f.ScriviCella("J" + indice, tr.PercentualeFondi);
                    f.ScriviCella("K" + indice, tr.Anticipazioni);
                    f.ScriviCella("L" + indice, tr.TipoContratto);
                    
                }

                // Switching back to sheet 2 is needed because the loop leaves sheet 1 active.
                f.CambiaFoglio(2);
                // A total of null or zero leaves bridator cell empty instead of writing 0.
                decimal? importo = listatracciato.Sum(x => x.Anticipi);
                if (!importo.IsNullOrZero())
                    f.ScriviCella("B3", importo);
                
                // Sum over decimal? skips null values and returns 0 for an empty list, so with no
                // records both total cells stay blank.
                importo = listatracciato.Sum(x => x.TfrPagato);
                if (!importo.IsNullOrZero())
                    f.ScriviCella("B4", importo);

                f.SaveAs(nomefilesalvato);
                f.Close();

                // If the user chose the same path as the file next to the assembly, SaveAs has
                // already overwritten it and nothing is deleted.
                if (filetosave != nomefilesalvato)
                {
                    if (System.IO.File.Exists(filetosave))
                    {
                        System.IO.FileInfo mydoc = new System.IO.FileInfo(filetosave);
                        mydoc.Delete();
                    }
                }
            }

            // Restores the cursor that was active before the method started, whether or not a file
            // was saved.
            Mouse.OverrideCursor = cr;

            if (!string.IsNullOrEmpty(nomefilesalvato))
                MessageBox.Show("File generato correttamente!");
        }


    }  
}
