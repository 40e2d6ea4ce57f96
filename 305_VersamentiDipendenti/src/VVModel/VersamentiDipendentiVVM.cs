/*
 * Drives the monthly employee-payments page. The constructor fixes the month and year, loads the
 * company list, builds the commands and checks whether ENPAIA data exists. Setting AziendaCorrente
 * loads that company's activities, selects the first one and fetches the company's registry
 * record. That selection then feeds Stampa, FileENPAIA and FileExcelPHSE. Stampa prints the
 * month's payments for the current activity, FileENPAIA writes a text file to a shared server
 * folder, and FileExcelPHSE builds a spreadsheet at a path the user chooses. All data comes
 * through the provider passed to the constructor.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using VersamentiDipendenti.DataAccess;
using Controlli.Command;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using VersamentiDipendenti.Model;
using Main;
using System.IO;
using System.Reflection;
using System.Windows.Input;

namespace VersamentiDipendenti.VVModel {
    public class VersamentiDipendentiVVM : ZENRELORModel {
        private int mesecorrente;
        /// <summary>
        /// Set once in the constructor. Unlike most properties here, it raises no change
        /// notification, so bound views would not see a later change; AnnoCorrente behaves the same
        /// way.
        /// </summary>
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set { mesecorrente = value; }
        }
        private int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set { annocorrente = value; }
        }

        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
        }

        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set { listaattivita = value; OnPropertyChanged("ListaAttivita"); }
        }

        private Aziende aziendacorrente;
        public Aziende AziendaCorrente {
            get => aziendacorrente;
            // A null value is stored and announced, but ListaAttivita, AttivitaCorrente and
            // AnagraficaAzienda keep their previous values. The loads run before the
            // AziendaCorrente notification, so the new activity list is already in place when
            // views react.
            set {
                aziendacorrente = value;
                if (AziendaCorrente != null)
                {
                    CaricaAttivita();
                    AnagraficaAzienda = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);
                }
                OnPropertyChanged(nameof(AziendaCorrente));
            }
        }

        private Anagrafica anagraficaazienda;
        public Anagrafica AnagraficaAzienda
        {
            get { return anagraficaazienda; }
            set { anagraficaazienda = value; OnPropertyChanged("AnagraficaAzienda"); }
        }

        
        private Aziendeattivita attivitacorrente;
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set { attivitacorrente = value; OnPropertyChanged("AttivitaCorrente"); }
        }
        /// <summary>
        /// Replaces ListaAttivita with the provider's list for the current company. When that list
        /// is not empty, it selects the first entry, which Stampa then uses.
        /// </summary>
        private void CaricaAttivita()
        {
            if (AziendaCorrente == null) return;

            /// provo a caricare le attivita
            ListaAttivita = provider.CaricaAttivita(AziendaCorrente);

            // With no activities AttivitaCorrente keeps bridator old value, so Stampa can run with a
            // stale or null activity.
            if(ListaAttivita.Count() == 0)
            {
                MessageBox.Show("Attenzione non esistono attività per questa azienda", InfoGlobali.TitoloMessaggio);
            }else
                AttivitaCorrente = ListaAttivita.FirstOrDefault();
        }




        public DelegateCommand StampaCommand { get; private set; }


        public DelegateCommand ChiudiCommand { get; private set; }

        /// <summary>
        /// Assigned only in the constructor and used by every load and export below.
        /// </summary>
        private VersamentiDipendentiProvider provider;




        #region ""

        public DelegateCommand ENPAIACommand { get; private set; }

        /// <summary>
        /// Ids returned by CercaENPAIA. A non-empty list turns swENPAIA on, and the same list is
        /// passed to CaricaENPAIA to select the rows to write.
        /// </summary>
        private List<int> listaidenpaia;
        public List<int> ListaIdENPAIA
        {
            get { return listaidenpaia; }
            set { listaidenpaia = value; OnPropertyChanged("ListaIdENPAIA"); }
        }

        /// <summary>
        /// Can-execute flag for ENPAIACommand. It is assigned only in the constructor, so the
        /// command's availability is decided once when the view-model is built.
        /// </summary>
        private bool swenpaia;
        public bool swENPAIA
        {
            get { return swenpaia; }
            set { swenpaia = value; OnPropertyChanged("swENPAIA"); }
        }

        #endregion

        public VersamentiDipendentiVVM(VersamentiDipendentiProvider provider) {
            this.provider = provider;


            int m, a;

            // Month and year are read here only once; every later print and export uses these two
            // values.
            InfoGlobali.MeseAnnoCorrente(out m,out a, true);

            MeseCorrente = m;
            AnnoCorrente = a;

            /// provo a caricare le aziende
            ListaAziende = RicercaAziendaProvider.GetAziende();

             
            // Both commands are always enabled, whatever the current company or activity.
            StampaCommand = new DelegateCommand(param => Stampa(), param => true);
            ChiudiCommand = new DelegateCommand(param => Chiudi(), param => true);


            /// cerco se ci sono le info utili a generare il file dei versamenti Inps/Enpaia
            ListaIdENPAIA = this.provider.CercaENPAIA();
            // Any id found enables the ENPAIA export; an empty list leaves swENPAIA at its default
            // of false.
            if (ListaIdENPAIA.Count() != 0)
                swENPAIA = true;

            ENPAIACommand = new DelegateCommand(param => FileENPAIA(), param => swENPAIA);
        }

        /// <summary>
        /// Loads the current activity's payments for the fixed year and month, passes one report
        /// parameter named Intestazione that holds the heading text, and shows the report.
        /// </summary>
        private void Stampa()
        {
            Mouse.OverrideCursor = Cursors.Wait;

            List<ParametriReport> listaparrep = new List<ParametriReport>();

            /// passo le solite info dell'azienda che sono presenti sia 
            /// nel report dettaglio che in quelli sintetici
            /// 

            ObservableCollection<VersamentiDipendenti.Model.VersamentiDipendenti> lista = provider.ListaVersamenti(AttivitaCorrente.Id, AnnoCorrente, MeseCorrente);

            ParametriReport pr = new ParametriReport();
            pr.Nome = "Intestazione";
            pr.Valore = "Versamenti per dipendentei relativo a " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString() +
                 " per l'azienda " + AziendaCorrente.Codice.ToString() + " " + AziendaCorrente.RagionprineVane;
            listaparrep.Add(pr);

            ElsatixRepo rep = new ElsatixRepo("VersamentiDipendenti", lista, "VersamentiDipendentiStampa.rdlc", listaparrep);

            // ShowDialog blocks until the report window closes, so the arrow cursor is restored
            // only after the user has finished with the report.
            rep.ShowDialog();

            Mouse.OverrideCursor = Cursors.Arrow;
        }

        private void Chiudi()
        {
            InfoGlobali.ChiudiPagina("VersamentiDipendenti");
        }


        /// <summary>
        /// Builds a file name from the company code, year and month, loads the ENPAIA rows for the
        /// current company, and writes them as one line each into the shared Telematici\ENPAIA
        /// folder.
        /// </summary>
        private void FileENPAIA()
        {
            // Each doubled backslash in the literal is one character, so "\\\\" yields the two
            // leading backslashes of a UNC path of the form \\Server\Share\Telematici\ENPAIA.
            string pathFile = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\ENPAIA";

            /// il nome file deve essere di questa forma:
            /// CCCCAAAAMM.TXT
            /// ogni riga deve avere questa formattazione:
            /// CODFISC--------------PROGRDIPTIPORMGDALMGALALIQUOTARETRIBUOCCASIOFIGURATANNORIF----
            
            string ext = "TXT"; 

            ObservableCollection<ElencoENPAIA> listaenpaia = provider.CaricaENPAIA(AziendaCorrente.Id, AnnoCorrente, MeseCorrente, ListaIdENPAIA);

            // This tests the id list, not the loaded rows, so when CaricaENPAIA returns no rows an
            // empty file is still written and reported as generated.
            if(ListaIdENPAIA.Count != 0)
            {
                // Company Codice 12 becomes 0012 and month 5 becomes 05, while the year takes four
                // digits, which matches the CCCCAAAAMM.TXT pattern. The pattern holds only for
                // codes up to 9999, since a longer code adds more digits.
                string nomefile = pathFile + "\\" + AziendaCorrente.Codice.ToString("0000") + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00") + "." + ext;

                // CreateDirectory also creates any missing parent folders, so the first export on
                // a share builds the whole Telematici\ENPAIA path.
                if (!Directory.Exists(pathFile)) Directory.CreateDirectory(pathFile);

                // The StreamWriter(string) constructor overwrites an existing file, so a second
                // export for the same company and month replaces the first.
                StreamWriter sw = new StreamWriter(nomefile);

                foreach(ElencoENPAIA x in listaenpaia)
                {
                    // The fields are joined with no separator, so every field other than CODFISC
                    // and ANNORIF must already have its fixed width when it comes from the
                    // provider. PadRight never truncates, so a value longer than its width shifts
                    // every later field on the line.
                    sw.WriteLine(x.CODFISC.PadRight(16) + x.PROGRDIP + x.TIPORETR + x.MGDAL + x.MGAL + x.ALIQUOTA + x.RETRIBU + x.OCCASIO + x.FIGURAT + x.ANNORIF.PadRight(4));
                }

                // Close flushes buffered lines to disk; until then, the file may be incomplete.
                sw.Close();

                MessageBox.Show(nomefile + Environment.NewLine + "File generato correttamente!");
            }

            

        }

        /// <summary>
        /// Loads PHSE rows for the current company and month and asks the user where to save. It
        /// then writes a header row and one row per employee, and saves the workbook. Nothing is
        /// written when there are no rows or no file name is chosen.
        /// </summary>
        internal void FileExcelPHSE()
        {
            // The previous override cursor is kept so it can be restored during the save dialog
            // and again at the end.
            Cursor precedente = System.Windows.Input.Mouse.OverrideCursor;
            System.Windows.Input.Mouse.OverrideCursor = Cursors.Wait;

            /// ricavo i dati di base 
            ObservableCollection<TracciatoPHSE> dati = provider.CaricaDatiPHSE(AziendaCorrente.Id, AnnoCorrente, MeseCorrente);

            if (dati.Count() != 0)
            {
                Assembly assembly = this.GetType().Assembly;
                string cartellaexe = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
                // Suggested file name: "PHSE_" followed by the four-digit year and the two-digit
                // month, so month 7 ends in "07".
                string testo = "PHSE_" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");

                // The earlier cursor is shown while the save dialog is open; the wait cursor is
                // set again before the sheet is written.
                Mouse.OverrideCursor = precedente;
                string nf = Libreria.Varie.SalvaFile(cartellaexe, testo, "xlsx");

                if (!string.IsNullOrEmpty(nf))
                {
                    /// creo una istanza della class di gestione excel
                    FunzioniExcel excel = new FunzioniExcel(nf, true);

                    // Any existing file at the chosen path is deleted before SaveAs writes the new
                    // workbook there.
                    if (File.Exists(nf))
                        File.Delete(nf);

                    // Counts data rows. The sheet row is coutriga + 1 because row 1 holds the
                    // headers, so the first employee goes to row 2, the second to row 3, and so
                    // on.
                    int coutriga = 0;
                    string riga = string.Empty;

                    Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;

                    /// apro il primo foglio
                    excel.CambiaFoglio(1);

                    /// scrivo l'intestazione
                    excel.ScriviCella("A1", "CodiceFiscale");
                    excel.ScriviCella("B1", "Nominativo");
                    excel.ScriviCella("C1", "Data ass.");
                    excel.ScriviCella("D1", "Responsabile diretto");
                    excel.ScriviCella("E1", "Qualifica");
                    excel.ScriviCella("F1", "Livello");
                    excel.ScriviCella("G1", "Minimo tabellare");
                    excel.ScriviCella("H1", "Scatti");
                    excel.ScriviCella("I1", "Superminimo");
                    excel.ScriviCella("J1", "EDR");
                    excel.ScriviCella("K1", "Retr.mensile");
                    excel.ScriviCella("L1", "RAL");
                    excel.ScriviCella("M1", "Netto convenuto");
                    excel.ScriviCella("N1", "Rimborsi/Varie");
                    excel.ScriviCella("O1", "Lordo mese");
                    excel.ScriviCella("P1", "Netto");
                    excel.ScriviCella("Q1", "Mansioni");
                    excel.ScriviCella("R1", "Comune di residenza");

                  

                    /// popolo il foglio
                    foreach (TracciatoPHSE riga2 in dati)
                    {

                        /// incremento il contatore di riga
                        coutriga++;

                        excel.CambiaFoglio(1);

                        riga = (coutriga + 1).ToString();

                        excel.ScriviCella("A" + riga, riga2.CodiceFiscale);
                        excel.ScriviCella("B" + riga, riga2.Nominativo);
                        // ToShortDateString formats the date using the current culture's short
                        // date pattern.
                        excel.ScriviCella("C" + riga, riga2.DataAssunzione.ToShortDateString());
                        excel.ScriviCella("D" + riga, riga2.ResponsabileDiretto);
                        excel.ScriviCella("E" + riga, riga2.Qualifica);
                        excel.ScriviCella("F" + riga, riga2.Livello);
                        excel.ScriviCella("G" + riga, riga2.MinimoTabellare);
                        excel.ScriviCella("H" + riga, riga2.Scatti);
                        excel.ScriviCella("I" + riga, riga2.Superminimo);
                        excel.ScriviCella("J" + riga, riga2.EDR);
                        excel.ScriviCella("K" + riga, riga2.Retribuzionemensile);
                        excel.ScriviCella("L" + riga, riga2.RAL);
                        excel.ScriviCella("M" + riga, riga2.NettoConvenuto);
                        excel.ScriviCella("N" + riga, riga2.RimborsiVarie);
                        excel.ScriviCella("O" + riga, riga2.LordoMese);
                        excel.ScriviCella("P" + riga, riga2.Netto);
                        excel.ScriviCella("Q" + riga, riga2.Mansioni);

                        // Column R is filled only when the municipality code is present and
                        // GetComune finds a match; otherwise the cell stays empty.
                        if (!string.IsNullOrEmpty(riga2.ComuneResidenza))
                        {
                            Comuni comu = RicercaComuneProvider.GetComune(riga2.ComuneResidenza);
                            if (comu != null)
                                excel.ScriviCella("R" + riga, comu.Descrizione);
                        }

                    }

                    excel.SaveAs(nf);

                    excel.Close();
                }

                // With a null or empty name, File.Exists returns false, so no success message is
                // shown.
                if (File.Exists(nf))
                    MessageBox.Show("File generato correttamente!"); 
            }

            // Restores the cursor that was active before the export on every path through this
            // method that returns normally.
            Mouse.OverrideCursor = precedente;
        }

    }
}
