/*
 * Holds the inputs and results of a table lookup that a page binds to, and runs the lookup and
 * import steps. CaricaDati asks the provider for a header that matches the date and the family
 * counts and flags, then for its detail rows, and builds a caption from them. CalcolaAltro and
 * AzzeraAltro rewrite or clear ValoreAltro on whatever rows CaricaDati last loaded. CaricaDatiXls
 * reads thirteen worksheets of a chosen spreadsheet into rows and passes them to the provider in a
 * single import call.
 */
using Libreria;
using LibreriaPaghe.TabelleAnf.DataAccess;
using LibreriaPaghe.TabelleAnf.Model;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;

namespace TabelleAnf.VVModel
{
    public class TabellaAnfVVM : ZENRELORModel
    {
        #region Properties
        string codicetabella;
        public string CodiceTabella
        {
            get { return codicetabella; }
            set
            {
                codicetabella = value;
                OnPropertyChanged(nameof(CodiceTabella));
            }
        }

        int numerogenitori;
        public int NumeroGenitori
        {
            get { return numerogenitori; }
            set
            {
                numerogenitori = value;
                OnPropertyChanged(nameof(NumeroGenitori));
            }
        }

        bool genitoreinabile;
        public bool GenitoreInabile
        {
            get { return genitoreinabile; }
            set
            {
                genitoreinabile = value;
                OnPropertyChanged(nameof(GenitoreInabile));
            }
        }

        int numerofigli;
        public int NumeroFigli
        {
            get { return numerofigli; }
            set
            {
                numerofigli = value;
                OnPropertyChanged(nameof(NumeroFigli));
            }
        }

        int figliinabili;
        public int FigliInabili
        {
            get { return figliinabili; }
            set
            {
                figliinabili = value;
                OnPropertyChanged(nameof(FigliInabili));
            }
        }

        int numeroaltri;
        public int NumeroAltri
        {
            get { return numeroaltri; }
            set
            {
                numeroaltri = value;
                OnPropertyChanged(nameof(NumeroAltri));
            }
        }

        bool altriinabili;
        public bool AltriInabili
        {
            get { return altriinabili; }
            set
            {
                altriinabili = value;
                OnPropertyChanged(nameof(AltriInabili));
            }
        }

        string intestazionetabella;
        public string IntestazioneTabella
        {
            get { return intestazionetabella; }
            set
            {
                intestazionetabella = value;
                OnPropertyChanged(nameof(IntestazioneTabella));
            }
        }

        DateTime datadecorrenza;
        public DateTime DataDecorrenza
        {
            get { return datadecorrenza; }
            set
            {
                datadecorrenza = value;
                OnPropertyChanged(nameof(DataDecorrenza));
            }
        }

        public ObservableCollection<Anflivelli> DettaglioTabella
        {
            get { return dettagliotabella; }
            set
            {
                dettagliotabella = value;
                OnPropertyChanged(nameof(DettaglioTabella));
            }
        }

        public Anftestata TestataTabella
        {
            get { return testatatabella; }
            set
            {
                testatatabella = value;
                OnPropertyChanged(nameof(TestataTabella));
            }
        }

        bool adattavalori;
        public bool AdattaValori
        {
            get { return adattavalori; }
            set
            {
                adattavalori = value;
                OnPropertyChanged(nameof(AdattaValori));
            }
        }
        int componenentealtro;
        /// <summary>
        /// Set from the text box handler in the user control, which stores 0 when the text is not a
        /// whole number; 0 makes the button clear ValoreAltro instead of recalculating it.
        /// </summary>
        public int ComponenteAltro
        {
            get { return componenentealtro; }
            set
            {
                componenentealtro = value;
                OnPropertyChanged(nameof(ComponenteAltro));
            }
        }

        #endregion
        TabelleAnfProvider provider = new TabelleAnfProvider();
        /// <summary>
        /// Starts as an empty object and an empty collection so bindings have something to show
        /// before the first lookup; CaricaDati can later set the header to null.
        /// </summary>
        Anftestata testatatabella = new Anftestata();
        ObservableCollection<Anflivelli> dettagliotabella = new ObservableCollection<Anflivelli>();

        public TabellaAnfVVM(TabelleAnfProvider provider)
        {
            this.provider = provider;

            // Defaults the lookup date to the current moment, and the setter raises the change
            // notification for it.
            DataDecorrenza = DateTime.Now;
        }


        internal void CaricaDati()
        {
            // The header is fetched first because the detail query takes it as an argument; a null
            // header means no table fits the requested date and family make-up.
            TestataTabella = provider.GetTestataTabella(DataDecorrenza, NumeroGenitori, GenitoreInabile, NumeroFigli, FigliInabili, NumeroAltri, AltriInabili);
            if (TestataTabella != null)
            {
                DettaglioTabella = provider.GetDettaglioTabella(DataDecorrenza, TestataTabella, AdattaValori, NumeroGenitori, GenitoreInabile, NumeroFigli, FigliInabili, NumeroAltri, AltriInabili);
                // The caption takes its date from the first detail row, not from DataDecorrenza,
                // so it shows the decorrenza of the table that was found rather than the date that
                // was asked for.
                IntestazioneTabella = "Tabella " + TestataTabella.Tabella + " con decorrenza " + DettaglioTabella.First().Decorrenza.ToShortDateString();
            }
            else
                IntestazioneTabella = "Nessuna tabella disponibile per i dati richiesti";
        }

        internal void CalcolaAltro()
        {
            foreach (var item in DettaglioTabella)
            {
                // Each row's ValoreAltro is replaced by the provider's result for that row,
                // computed from the header, ComponenteAltro and the parent and child counts.
                item.ValoreAltro = provider.RicalcolaValore(TestataTabella, item, ComponenteAltro, NumeroGenitori, NumeroFigli);
            }
        }
        internal void AzzeraAltro()
        {
            foreach (var item in DettaglioTabella)
            {
                // Clearing to null instead of zero leaves the value empty rather than showing a
                // computed amount.
                item.ValoreAltro = null;
            }
        }

        internal void EsciPage()
        {
            InfoGlobali.ChiudiPagina("TabelleAnf");
        }
        internal void CaricaDatiXls()
        {
            ObservableCollection<Libreria.Model.anflivelli> dati = new ObservableCollection<Libreria.Model.anflivelli>();

            // SceltaFile may return null when nothing is chosen; the null-conditional index then
            // yields null and the method returns before opening anything.
            string file = Varie.SceltaFile("xls")?[0];
            if (file == null)
                return;
            FunzioniExcel exp = new FunzioniExcel(file);
            FileInfo fi = new FileInfo(file);
            // The year is read from the four characters that start at index 3 of the file name, so
            // a name whose characters 3 to 6 are "2023" gives a decorrenza of 1 July 2023.
            int fino = Convert.ToInt16(fi.Name.Substring(3,4));
            DateTime decorrenza = new DateTime(fino, 07, 01);
            // Called with the decorrenza before any worksheet is read; ImportaAnf is called only
            // once, after all thirteen sheets have been read.
            provider.CancellaANF(decorrenza);
            // Worksheets 1 to 13 map in order to the table codes below, each with the row where
            // bridator data begins.
            for (int i = 1; i <= 13; i++)
            {
                string tabella = string.Empty;
                int riga = 0;
                switch(i)
                {
                    case 1:
                        tabella = "11";
                        riga = 13;
                        break;
                    case 2:
                        tabella = "12";
                        riga = 13;
                        break;
                    case 3:
                        tabella = "13";
                        riga = 12;
                        break;
                    case 4:
                        tabella = "14";
                        riga = 15;
                        break;
                    case 5:
                        tabella = "15";
                        riga = 15;
                        break;
                    case 6:
                        tabella = "16";
                        riga = 13;
                        break;
                    case 7:
                        tabella = "19";
                        riga = 12;
                        break;
                    case 8:
                        tabella = "20A";
                        riga = 13;
                        break;
                    case 9:
                        tabella = "20B";
                        riga = 13;
                        break;
                    case 10:
                        tabella = "21A";
                        riga = 13;
                        break;
                    case 11:
                        tabella = "21B";
                        riga = 13;
                        break;
                    case 12:
                        tabella = "21C";
                        riga = 13;
                        break;
                    case 13:
                        tabella = "21D";
                        riga = 13;
                        break;
                }
                // The worksheet number is the loop index, so the sheet order in the workbook must
                // match the order of the cases above.
                exp.CambiaFoglio(i);
                string cella = "C" + riga.ToString();
                int punta = riga;
                while (true)
                {
                    // Each pass reads one row from column C to column K, which gives nine cells;
                    // the returned array is indexed from 1, so [1,1] is column C.
                    object[,] cellavalori = exp.LeggiCelle(cella, "K" + punta.ToString());
                    // Reading stops at the first row whose column C is null or empty, so a blank
                    // income cell ends that sheet's table.
                    if (cellavalori[1, 1] == null || string.IsNullOrEmpty(cellavalori[1, 1].ToString()))
                        break;
                    Libreria.Model.anflivelli item = new Libreria.Model.anflivelli();
                    item.Reddito = Convert.ToDecimal(cellavalori[1, 1].ToString());
                    // Levels count from 1 at the first data row: on sheet 4, which starts at row
                    // 15, row 17 gives level 3.
                    item.Livello = (punta - riga) + 1;
                    item.Tabella = tabella;
                    item.Decorrenza = decorrenza;

                    // Cells 3 to 9, which are columns E to K, go to Valore1 to Valore7 through
                    // reflection; cell 2, column D, is not read.
                    for (int j = 3; j <= 9; j++)
                    {
                        if (cellavalori[1, j] != null)
                        {
                            try
                            {
                                item.GetType().GetProperty("Valore" + (j - 2).ToString()).SetValue(item, Convert.ToDecimal(cellavalori[1, j].ToString()));
                            }
                            catch (FormatException)
                            {
                            }
                        }
                    }
                    dati.Add(item);
                    punta++;
                    cella = "C" + punta.ToString();
                }
            }
            provider.ImportaAnf(dati);
            // The workbook is closed only after the import call has returned.
            exp.Close();
        }
    }
}
