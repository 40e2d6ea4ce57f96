/*
 * Code-behind for a payment view that also handles credit-note open items (ListaSospesiNC).
 * Payment handling follows the usual cycle of create, delete, double-click to edit and commit on
 * LostFocus through CassaHotelVVM. Double-clicking a credit note proposes an amount to use from
 * it, asks for confirmation in an InputBox, stores the result in Utilizzo and recomputes cash.
 */
using CassaHotel.VVModel;
using Controlli;
using CassaHotel.Model;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per UCCassaHotelGestioneIncassiNC.xaml
    /// </summary>
    public partial class UCCassaHotelGestioneIncassiNC : UserControl
    {
        public UCCassaHotelGestioneIncassiNC()
        {
            InitializeComponent();
        }
        CassaHotelVVM model = null;
        ContextMenu popupMenu = new ContextMenu();

        public UCCassaHotelGestioneIncassiNC(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            bmpCancellaIncasso.Source = Libreria.Varie.CaricaImmagine("Cancella.ico");
            bmpNuovoIncasso.Source = Libreria.Varie.CaricaImmagine("Nuovo.ico");

            // Both model editing switches start off when the view loads.
            model.swAbilitaIncasso = false;
            model.swAbilitaSospeso = false;
        }

        private void btnNuovoIncasso_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoIncasso();
            cmbIncasso.Focus();
        }

        private void btnCancellaIncasso_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaIncasso();
        }

        private void Incasso_LostFocus(object sender, RoutedEventArgs e)
        {
            model.AggiornaIncasso();
        }

        private void listViewIncassi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listViewIncassi.SelectedItem == null)
                return;

            Cassaincassi c = listViewIncassi.SelectedItem as Cassaincassi;
            // Payments of the cash type are not opened for editing.
            if (c.TipoIncasso.Id == model.TipoIncassoContanti.Id)
                return;

            model.ModificaIncasso(c);
            txtImportoIncasso.Focus();
        }

        /// <summary>
        /// Works on model.SospesoNCCorrente, the bound current credit note, rather than on the
        /// list's SelectedItem.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (model.SospesoNCCorrente == null)
                return;

            decimal aSaldare = model.SospesoNCCorrente.Utilizzo;

            // With no amount used yet, the proposal is what remains of the document. For example,
            // a total of 100 with 30 already used on other notes gives 70; the current note adds 0
            // to that sum.
            if(aSaldare == 0)
                aSaldare = model.CassaCorrente.TotaleDocumento.ToDecimal() - model.ListaSospesiNC.Select(x => x.Utilizzo).Sum();

            // The proposal is capped at the note's Residuo. A proposal of 70 against a Residuo of
            // 50 becomes 50.
            if (aSaldare > model.SospesoNCCorrente.Residuo)
                aSaldare = model.SospesoNCCorrente.Residuo;

            InputBox mWPF2 = new InputBox("Valore", aSaldare, TipoTexbox.Decimale, 8, 2);
            mWPF2.ShowDialog();
            if (mWPF2 == null || mWPF2.DialogResult == false)
                return;

            // The confirmed value is stored as entered; the Residuo cap applies only to the
            // proposed figure.
            model.SospesoNCCorrente.Utilizzo = mWPF2.ValoreDecimale;

            // Recomputes cash so it reflects the new credit-note usage.
            model.AggiornaContante();

        }
    }
}
