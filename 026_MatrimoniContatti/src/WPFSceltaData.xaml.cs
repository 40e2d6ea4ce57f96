/*
 * Date-choice dialog whose ShowDialog returns the chosen event date or null. Confirm requires
 * either UlterioreData or a combo date, plus a non-zero adult guest count, and it prefers
 * UlterioreData. Cancel returns null. Changing the room selection recomputes the adult and child
 * prices on the current contact.
 */
using Libreria;
using MatrimoniContatti.DataAccess;
using MatrimoniContatti.VVModel;
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;

namespace MatrimoniContatti
{
    /// <summary>
    /// Interaction logic for WPFSceltaData.xaml
    /// </summary>
    public partial class WPFSceltaData : Window, INotifyPropertyChanged
    {
        /// <summary>
        /// The field starts at default(DateTime), not null, so closing the window without either
        /// button returns that value.
        /// </summary>
        private DateTime? datascelta = new DateTime();

        MatrimoniContattiVVM model;
        public WPFSceltaData(MatrimoniContattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        public DateTime? ShowDialog()
        {
            base.ShowDialog();
            return datascelta;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (model.UlterioreData==null && cmbDate.SelectedItem==null)
            {
                MessageBox.Show("Selezionare una data per l'evento");
                return;
            }
            if (model.ContattoCorrente.NumeroOspiti.IsNullOrZero())
            {
                MessageBox.Show("Impostare il numero di ospiti adulti");
                return;
            }
            // UlterioreData wins even when a combo date is also selected.
            if (model.UlterioreData != null)   datascelta = model.UlterioreData;
            else datascelta =cmbDate.SelectedItem as DateTime?;
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            datascelta = null;
            this.Close();
        }

        [field: NonSerialized]
        public event PropertyChangedEventHandler PropertyChanged = delegate { };
        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        public void OnPropertyChanged(string propertyName, object valoreprecedente, object nuovovalore)
        {
            if (PropertyChanged != null)
            {
                // Both values are typed object, so != compares references, and two equal boxed
                // values that are separate instances still raise the event.
                if (valoreprecedente != nuovovalore)
                    PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        private void cmbSale_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Prices are recomputed only once a room is chosen, and a cleared selection leaves the
            // old prices in place.
            if (model.IdSalaScelta != null)
            {
                model.ContattoCorrente.PrezzoAdulti = model.GetPrezzoAdulto();
                model.ContattoCorrente.PrezzoBambini = model.GetPrezzoBambino();
            }
        }
    }
}
