/*
 * View model of the offices screen, exposing the bodies list, the selected body, the displayed
 * offices and the current office as notifying properties. Body selection goes through
 * FiltraSedi(), which also sets the provider's body filter. The text search and GetSede then run
 * within that body. CaricaDati imports office codes and descriptions from a spreadsheet, saves new
 * body "01" offices through the provider, and reports stored codes the file lacks.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace SediEnti.VVModel
{
    /// <summary>
    /// View model for the offices screen; lists come from the provider's in-memory copy loaded at
    /// bridator construction.
    /// </summary>
    public class SediEntiVVM : Libreria.ZENRELORModel
    {
        DataAccess.SediEntiProvider provider = new DataAccess.SediEntiProvider();
        public SediEntiVVM(DataAccess.SediEntiProvider provider) {
            this.provider = provider;
            this.ListaEnti = provider.GetEnti();
        }


        private ObservableCollection<Model.SediEnti> listasedienti = new ObservableCollection<Model.SediEnti>();
        public ObservableCollection<Model.SediEnti> ListaSediEnti {
            get { return this.listasedienti; }
            set {
                this.listasedienti = value;
                OnPropertyChanged("ListaSediEnti");
            }
        }

        private Libreria.GestioneTabelle.Tabelle entefiltro;
        public Libreria.GestioneTabelle.Tabelle EnteFiltro {
            get { return this.entefiltro; }
            set {
                this.entefiltro = value;
                OnPropertyChanged("EnteFiltro");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaenti;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaEnti {
            get { return listaenti; }
            set {
                listaenti = value; OnPropertyChanged("ListaEnti");
            }
        }

        private Model.SediEnti sedeentecorrente;
        public Model.SediEnti SedeEnteCorrente {
            get { return sedeentecorrente; }
            set {
                sedeentecorrente = value; OnPropertyChanged("SedeEnteCorrente");
            }
        }
        /// <summary>
        /// The provider returns a fresh collection each time, so clearing the current one first
        /// does not empty the provider's cache.
        /// </summary>
        public void FiltraSedi() {

            ListaSediEnti.Clear();
            if (EnteFiltro == null)
                ListaSediEnti = provider.GetSediEnti();
            else
                ListaSediEnti = provider.GetSediEnti(EnteFiltro.Codice);
        }

        /// <summary>
        /// Returns the first body whose Codice matches exactly, or null.
        /// </summary>
        public Libreria.GestioneTabelle.Tabelle GetEnte(string codiceEnte) {
            var ente = ListaEnti.FirstOrDefault(x => x.Codice == codiceEnte);
            if (ente == null) return null;
            return ente;
        }


        /// <summary>
        /// Searches within the body filter left by the last FiltraSedi() call.
        /// </summary>
        public void FiltraSedi(string filtro, string camporicerca) {
            ListaSediEnti = provider.FiltraSedi(filtro, camporicerca);
        }

        public SediEnti.Model.SediEnti GetSede(string filtro, string camporicerca) {
            return provider.GetSede(filtro, camporicerca);
        }

        internal void Esci() {
            Libreria.InfoGlobali.ChiudiPagina("SediEnti");
        }

        internal void CaricaDati() {
            // The picker gives null when no file was chosen.
            string[] vRis = Libreria.Varie.SceltaFile(@"\\files.example\esterno\Archivio\F24", "xls");
            if (vRis?[0] == null)
                return;

            string percorsoFile = vRis[0];
            Libreria.FunzioniExcel excel = new Libreria.FunzioniExcel(percorsoFile);
            string CellaDa = string.Empty;
            string CellaA = string.Empty;
            // Rows 1 and 2 are skipped; reading starts at row 3 and moves down one row per pass.
            int riga = 2;
            riga++;
            int aggiuntesede = 0;
            List<string> listacodici = new List<string>();
            while (true) {
                CellaDa = "A" + riga.ToString();
                CellaA = "B" + riga.ToString();
                // Reads columns A and B of one row. The result is indexed from 1, so [1,1] is
                // column A and [1,2] is column B.
                object[,] vRis2 = excel.LeggiCelle(CellaDa, CellaA);
                // Stops at the first row whose column A is null, empty, or the text "errata" in
                // any letter case.
                if (vRis2[1, 1] == null || string.IsNullOrEmpty(vRis2[1, 1].ToString()) || vRis2[1, 1].ToString().ToLower() == "errata")
                    break;
                // A=codice, B=descrizione
                int codz = Convert.ToInt32(vRis2[1, 1].ToString().Trim());                
                string descri = vRis2[1, 2].ToString().Trim();


                // Codes are normalised to four digits before matching, so a cell holding " 12 "
                // becomes 12 and then "0012". The match is made against the offices currently
                // displayed, restricted to body "01".
                Model.SediEnti se = ListaSediEnti.Where(x => x.CodiceEnte == "01").FirstOrDefault(x => x.Codice == codz.ToString("0000"));
                if (se == null) {
                    aggiuntesede++;
                    se = new SediEnti.Model.SediEnti();
                    se.CodiceEnte = "01";
                    se.Codice = codz.ToString("0000");
                    se.Descrizione = descri;
                    provider.AggSediInps(se);
                }
                // Every code read is recorded, whether new or not, for the check after the reload.
                listacodici.Add(codz.ToString("0000"));
                riga++;
            }
            excel.Close();
            System.Windows.MessageBox.Show("Acquisizione terminata! " + aggiuntesede.ToString());
            // The provider list is loaded once in bridator constructor, so records added here are not
            // in this reload.
            ListaSediEnti = provider.GetSediEnti();

            // Each stored body "01" code absent from the file is shown in bridator own message box.
            foreach (var item in ListaSediEnti.Where(x => x.CodiceEnte == "01")) {
                // A null result means the stored code was not among those read from the file.
                var i = listacodici.Where(x => x == item.Codice).FirstOrDefault();
                if (i == null)
                    System.Windows.MessageBox.Show(item.Codice);
            }
        }
    }
}
