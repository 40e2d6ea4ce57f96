/*
 * Adds, edits or deletes one month of a family allowance entry (Cedolinianf). DatiMeseAnf holds
 * the editable values, and the window binds to itself so its controls reach them through MeseAnf.
 * One constructor sets the allowed month range for a new entry; the other loads an existing entry
 * and limits the range to that entry's own month. OK validates the values and copies them into the
 * entry that ShowDialog returns. Cancel and delete make ShowDialog return null, and delete first
 * raises OnCancellaCedolinoAnf with the entry's Id.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows;
using RapportiLavoro.Model;

namespace RapportiLavoro
{
    /// <summary>
    /// Bindable holder whose nullable fields let empty inputs stay null until validation; each
    /// setter raises a change notification with its property name.
    /// </summary>
    public class DatiMeseAnf : Libreria.ZENRELORModel
    {
        private int? mese;

        public int? Mese
        {
            get { return mese; }
            set { mese = value; OnPropertyChanged("Mese"); }
        }

        private int? anno;

        public int? Anno
        {
            get { return anno; }
            set { anno = value; OnPropertyChanged("Anno"); }
        }

        private decimal? importo;

        public decimal? Importo
        {
            get { return importo; }
            set { importo = value; OnPropertyChanged("Importo"); }
        }

        private bool? swcovidfis;

        public bool? swCovidFis
        {
            get { return swcovidfis; }
            set { swcovidfis = value; OnPropertyChanged("swCovidFis"); }
        }

        private decimal? importodl79;

        public decimal? ImportoDL79
        {
            get { return importodl79; }
            set { importodl79 = value; OnPropertyChanged("ImportoDL79"); }
        }
    }

    /// <summary>
    /// Logica di interazione per WPFNuovoMeseANF.xaml
    /// </summary>
    public partial class WPFNuovoMeseANF : Window, INotifyPropertyChanged
    {
        /// <summary>
        /// Starts with an empty handler, so raising the event needs no subscriber.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = (e, o) => { };
        public void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new(propertyName));
        }

        /// <summary>
        /// Entry being built or edited and returned by ShowDialog; it is set to null on cancel or
        /// delete.
        /// </summary>
        private Cedolinianf cedolinoanf;

        private DatiMeseAnf meseanf;

        public DatiMeseAnf MeseAnf
        {
            get { return meseanf; }
            set { meseanf = value; OnPropertyChanged("MeseAnf"); }
        }

        /// <summary>
        /// Inclusive bounds in yyyymm form, matched against Anno*100+Mese on confirm.
        /// </summary>
        private int meseinizio;
        private int mesefine;

        public WPFNuovoMeseANF(int meseinizio, int mesefine)
        {
            InitializeComponent();
            MeseAnf = new();
            // Turns mmyyyy into yyyymm: 122023 gives 2023*100 + 12 = 202312.
            this.meseinizio = meseinizio % 10000 * 100 + meseinizio / 10000;
            this.mesefine = mesefine % 10000 * 100 + mesefine / 10000;
            cedolinoanf = new();
            DataContext = this;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        /// <summary>
        /// Editing an existing month: the allowed range is that month only, so bridator period cannot be
        /// moved to another month.
        /// </summary>
        public WPFNuovoMeseANF(Cedolinianf cedolinoanf)
        {
            InitializeComponent() ;
            MeseAnf= new ();
            // The stored month is already yyyymm, so both bounds equal it.
            this.meseinizio = cedolinoanf.Mese;
            this.mesefine = cedolinoanf.Mese;
            this.cedolinoanf = cedolinoanf;
            // 202403 splits into Mese 3 and Anno 2024.
            MeseAnf.Mese = this.cedolinoanf.Mese % 100;
            MeseAnf.Anno = this.cedolinoanf.Mese / 100;
            MeseAnf.Importo = this.cedolinoanf.Importo;
            MeseAnf.swCovidFis= this.cedolinoanf.swCovidFis;
            DataContext = this;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        /// <summary>
        /// Blocks until the window closes, then returns the filled entry, or null after cancel or
        /// delete.
        /// </summary>
        public Cedolinianf ShowDialog()
        {
            base.ShowDialog();
            return cedolinoanf;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Month and year are required, plus at least one of the two amounts.
            if (MeseAnf.Mese is null || MeseAnf.Anno is null || (MeseAnf.Importo is null && MeseAnf.ImportoDL79 is null))
            {
                MessageBox.Show("Compilare i campi mese anno e importo", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            if(MeseAnf.Mese<1 || MeseAnf.Mese > 12)
            {
                MessageBox.Show("Periodo non valido", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            // Anno 2024 and Mese 3 give 202403, which must fall within the bounds, ends included.
            int mese = MeseAnf.Anno.Value*100+MeseAnf.Mese.Value;
            if (mese<meseinizio || mese>mesefine)
            {
                MessageBox.Show("Mese non compreso nel periodo dell'assegno", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            cedolinoanf.Mese= mese;
            // A missing ordinary amount is saved as 0, while the DL79 amount stays nullable; Tipo
            // is always set to "A".
            cedolinoanf.Importo= MeseAnf.Importo.GetValueOrDefault();
            cedolinoanf.ImportoDL79= MeseAnf.ImportoDL79;
            cedolinoanf.swCovidFis= MeseAnf.swCovidFis;
            cedolinoanf.Tipo = "A";
            this.Close();
        }

        /// <summary>
        /// Raised by delete with the entry's Id.
        /// </summary>
        public delegate void CancellaCedolinoAnfEvent(int id);
        public event CancellaCedolinoAnfEvent OnCancellaCedolinoAnf = (e) => { };
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            cedolinoanf = null;
            this.Close();
        }

        /// <summary>
        /// The event is raised before the entry is cleared, since its Id is read from it.
        /// </summary>
        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            OnCancellaCedolinoAnf.Invoke(cedolinoanf.Id);
            cedolinoanf = null;
            this.Close();
        }
    }
}
