/*
 * A dialog for editing CassaCorrente.DatiFe and DatiFeDoc through the shared view model.
 * Attachments are kept in two forms, the ListaAllegati objects and the Allegati string joined with
 * pipes. Every add or remove rebuilds that string through AggiornaAllegati, so the two forms stay
 * in step. The choice of Sezione switches three reference fields on or off.
 */
using CassaHotel.VVModel;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per WPFCassaHotelDatiFe.xaml
    /// </summary>
    public partial class WPFCassaHotelDatiFe : Window
    {
        private VVModel.CassaHotelVVM model = null;

        public WPFCassaHotelDatiFe()
        {
            InitializeComponent();
        }
        public WPFCassaHotelDatiFe(VVModel.CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtRiferimento.Focus();
        }

        private void cmbSezione_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (model.CassaCorrente.DatiFeDoc != null)
            {
                // Sezione "BO" disables the three boxes, and any other value enables them. When
                // DatiFeDoc is null, nothing changes.
                if (model.CassaCorrente.DatiFeDoc.Sezione == "BO")
                {
                    txtCommessaConvenzione.IsEnabled = false;
                    txtCUP.IsEnabled = false;
                    txtCIG.IsEnabled = false;
                }
                else
                {
                    txtCommessaConvenzione.IsEnabled = true;
                    txtCUP.IsEnabled = true;
                    txtCIG.IsEnabled = true;
                }
            }
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null)
                return;

            // A double-click removes the attachment, then the joined string is rebuilt.
            var item = listView1.SelectedItem as Model.Datifeallegati;
            model.CassaCorrente.DatiFe.ListaAllegati.Remove(item);
            AggiornaAllegati();
        }

        private void AggiornaAllegati()
        {
            // For example, "a.pdf" and "b.pdf" give "a.pdf|b.pdf", and an empty list gives an
            // empty string.
            string risultato = string.Empty;
            foreach (var item in model.CassaCorrente.DatiFe.ListaAllegati)
            {
                if (!string.IsNullOrEmpty(risultato))
                    risultato += "|";
                risultato += item.Allegato;
            }

            model.CassaCorrente.DatiFe.Allegati = risultato;
        }

        private void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            // The list can be null before the first attachment, so it is created here.
            if (model.CassaCorrente.DatiFe.ListaAllegati == null)
                model.CassaCorrente.DatiFe.ListaAllegati = new System.Collections.ObjectModel.ObservableCollection<Model.Datifeallegati>();

            // The picker opens in the shared folder on the server, with the "PDF" filter. If no
            // file is returned, the method exits without changing anything.
            var arrayFile = Libreria.Varie.SceltaFile(InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa, "PDF");
            if (arrayFile == null || arrayFile.Count() == 0)
                return;

            for (int i = 0; i < arrayFile.Length; i++)
                model.CassaCorrente.DatiFe.ListaAllegati.Add(new Model.Datifeallegati() { Allegato = arrayFile[i] });

            AggiornaAllegati();
        }
    }
}
