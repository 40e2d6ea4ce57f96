/*
 * Keeps the full code list loaded once from the provider and derives the visible list from three
 * filters: year, sector and description. Every filter entry point reruns Filtra on the full list,
 * so the filters combine on each call; only the year change also rebuilds the sector choices.
 * Carica imports 2025 codes from a spreadsheet, saving each row through the provider, then reloads
 * the full list and refilters.
 */
using CodiciAtecofin.DataAccess;
using CodiciAtecofin.Model;
using Libreria.Model;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text.Json.Serialization;
using System.Windows;
using System.Windows.Input;
using Controlli;
using Libreria;
using Libreria.DataContext;

namespace CodiciAtecofin.VVModel
{
    public class CodiciAtecofinVVM : System.ComponentModel.INotifyPropertyChanged
    {
        #region Attributi

        private CodiciAtecofinProvider provider;

        private int annofiltro;

        private string settorefiltro;

        private string descrizionefiltro;

        #endregion Attributi

        public event System.ComponentModel.PropertyChangedEventHandler? PropertyChanged;

        #region Proprieta

        /// <summary>
        /// Full unfiltered list; replaced only in the constructor and at the end of Carica.
        /// </summary>
        public ObservableCollection<Atecofin> ListaAteco { get; private set; }

        /// <summary>
        /// Replaced by a new instance on each Filtra call and null until Filtra first runs, so
        /// holders of an earlier instance do not see later results.
        /// </summary>
        public ObservableCollection<Atecofin> ListaAtecoVisual { get; private set; }

        public ObservableCollection<int> ListaAnno { get; private set; }

        public ObservableCollection<string> ListaSettore { get; private set; }

        public int AnnoFiltro
        {
            get { return annofiltro; }
            set { annofiltro = value; OnPropertyChanged("AnnoFiltro"); }
        }

        public string SettoreFiltro
        {
            get { return settorefiltro; }
            set { settorefiltro = value; OnPropertyChanged("SettoreFiltro"); }
        }

        public string DescrizioneFiltro
        {
            get { return descrizionefiltro; }
            set { descrizionefiltro = value; OnPropertyChanged("DescrizioneFiltro"); }
        }

        #endregion Proprieta

        #region Costruttore

        public CodiciAtecofinVVM(CodiciAtecofinProvider provider)
        {
            this.provider = provider;
           
            ListaAteco = this.provider.GetAtecoFin();

            ListaAnno = new ObservableCollection<int>();
            // The selectable years are a fixed list, not derived from the loaded rows.
            ListaAnno.Insert(0, 2004);
            ListaAnno.Insert(1, 2007);
            ListaAnno.Insert(2, 2025);
            AnnoFiltro = 2025;        
            SettoreFiltro = string.Empty;
            DescrizioneFiltro = string.Empty;
        }

        #endregion Costruttore

        #region Metodi

        public IEnumerable FiltraPerAnno()
        {
            Filtra();
            // A new collection each time, so the notification below is what makes a binding pick
            // it up; the leading empty entry means no sector filter.
            ListaSettore = new ObservableCollection<string>();
            ListaSettore.Add(string.Empty);
            // Sector choices are the Settore values of the selected year's rows that have a null
            // Codice.
            foreach (var item in ListaAteco.Where(x => x.Anno == AnnoFiltro && x.Codice == null))
            {
                ListaSettore.Add(item.Settore);
            }
            OnPropertyChanged("ListaSettore");
            return ListaAtecoVisual;
        }

        public IEnumerable FiltraPerSettore()
        {
            Filtra();
            return ListaAtecoVisual;
        }

        public IEnumerable FiltraPerDescrizione()
        {
            Filtra();
            return ListaAtecoVisual;
        }

        /// <summary>
        /// Applies year, then sector, then description, and each filter narrows the previous
        /// result. An empty sector or description disables bridator step. The description match is a
        /// case-insensitive substring, so "pan" matches "Produzione di PANE".
        /// </summary>
        public void Filtra()
        {
            if (ListaAteco == null) return;
            ObservableCollection<Atecofin> temp = new ObservableCollection<Atecofin>();
            ListaAtecoVisual = new ObservableCollection<Atecofin>();

            // Rows with a null or empty Codice are sector entries and never reach the visible
            // list.
            temp = new ObservableCollection<Atecofin>(ListaAteco.Where(x => x.Anno == AnnoFiltro && !string.IsNullOrEmpty(x.Codice)));

            if (!string.IsNullOrEmpty(SettoreFiltro)) temp = new ObservableCollection<Atecofin>(temp.Where(x => x.Settore == SettoreFiltro));

            if (!string.IsNullOrEmpty(DescrizioneFiltro))
            {
                foreach (Atecofin item in temp)
                {
                    if (item.Descrizione.ToUpper().Contains(DescrizioneFiltro.ToUpper())) ListaAtecoVisual.Add(item);
                }
            }
            else
            {
                // With no description filter the visible list is the year and sector result
                // itself.
                ListaAtecoVisual = temp;
            }
        }

        internal void Carica()
        {
            // Only the first selected file is used.
            string[] selezione = Libreria.Varie.SceltaFile("\\\\fileserver.example\\ESTERNO\\Archivio\\Ateco", "xls");
            string file = selezione[0];
            Mouse.OverrideCursor = Cursors.Wait;
            FunzioniExcel excel = new FunzioniExcel(file);
            string cella1 = string.Empty;
            string cella2 = string.Empty;
            // Reading starts at spreadsheet row 2, so row 1 is never imported.
            int riga = 2;
            string sezione = string.Empty;

            while (true)
            {
                cella1 = "B" + riga.ToString();
                cella2 = "C" + riga.ToString();
                // Reads columns B and C of one row; the array is indexed from 1, so [1,1] is the
                // code cell and [1,2] the description cell.
                object[,] valore = excel.LeggiCelle(cella1, cella2);
                // The first row with a blank code cell ends the import.
                if(valore[1,1] == null || string.IsNullOrEmpty(valore[1, 1].ToString()))
                {
                    break;
                }

                string test = valore[1, 1].ToString().Trim();
                // A one-character value sets the section given to new codes on the following rows.
                if (test.Length == 1) sezione = test;
                else
                {
                    string[] split = valore[1, 1].ToString().Split('.');
                    // Only values with exactly three dot-separated parts are imported as codes;
                    // any other shape is skipped.
                    if (split.Length == 3)
                    {
                        // Each part is parsed and padded to two digits, so "1.11.09" becomes
                        // "011109"; a non-numeric part makes Convert.ToInt32 throw.
                        string codiceateco = (Convert.ToInt32(split[0])).ToString("00") + (Convert.ToInt32(split[1])).ToString("00") + (Convert.ToInt32(split[2])).ToString("00");
                        // A code already present for 2025 is updated, not duplicated. It keeps bridator
                        // original Settore, and only the description changes.
                        Atecofin ateco = ListaAteco.FirstOrDefault(x => x.Anno == 2025 && x.Codice == codiceateco);

                        if (ateco == null)
                        {
                            ateco = new Atecofin();
                            ateco.Anno = 2025;
                            ateco.Settore = sezione;
                            ateco.Codice = codiceateco;
                        }
                        if (valore[1, 2] != null) ateco.Descrizione = valore[1, 2].ToString().Trim();
                        else ateco.Descrizione = codiceateco;

                        // Each row is saved at once, in its own context, before the next row is
                        // read.
                        provider.putAtecoFin(ateco);
                    }
                }
                
                riga++;
            }

            excel.Close();

            Mouse.OverrideCursor = Cursors.Arrow;
            System.Windows.MessageBox.Show("Acquisizione terminata!");
            // Reloading picks up the Ids of the inserted rows, and Filtra then rebuilds the
            // visible list with the current filters.
            ListaAteco = provider.GetAtecoFin();
            Filtra();
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion Metodi
    }
}
