/*
 * A dialog that spends residues of earlier deposits (ListaResiduoAcconto) on the current cash
 * document through the shared view model. Window_Loaded fixes the capacity and the current total
 * used. A double-click prefills the chosen row, and leaving the amount box checks it against the
 * row's residue and the capacity. OK rebuilds the document's acconti list, splits the amounts
 * between Acconto and CaparraDeposito, and recalculates TotaleDocumento and the first suspended
 * item. The rows edited here are the model's own objects.
 */
using CassaHotel.Model;
using CassaHotel.VVModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.ModelVV;
using Libreria;
using LibreriaStampe;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per WPFCassaHotelAcconti.xaml
    /// </summary>
    public partial class WPFCassaHotelAcconti : Window
    {
        private VVModel.CassaHotelVVM model = null;

        public WPFCassaHotelAcconti()
        {
            InitializeComponent();
        }

        public WPFCassaHotelAcconti(VVModel.CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // DialogResult can only be set on a window shown with ShowDialog, and the rest of the
            // method still runs after it.
            DialogResult = true;

            // The list is rebuilt from scratch, so each OK replaces earlier allocations instead of
            // adding to them.
            model.CassaCorrente.ListaAcconti = new ObservableCollection<Cassaacconti>();
            // Adding back the old Acconto undoes the earlier subtraction and gives the gross
            // total, for example 70 plus 30 gives 100.
            model.CassaCorrente.TotaleDocumento = FunzioniNumeriche.AggiungiValore(model.CassaCorrente.TotaleDocumento, model.CassaCorrente.Acconto);
            model.CassaCorrente.Acconto = null;
            model.CassaCorrente.CaparraDeposito = null;

            foreach (Cassaacconti itemAcconto in model.ListaResiduoAcconto)
            {
                if (itemAcconto.Utilizzo != 0)
                {
                    // Each clone carries Importo equal to Utilizzo, and the residue row keeps its
                    // own Importo.
                    var newModel = itemAcconto.Clone() as Cassaacconti;
                    newModel.Importo = itemAcconto.Utilizzo;
                    model.CassaCorrente.ListaAcconti.Add(newModel);
                    // Outside NC, every nonzero use counts toward Acconto if its source document
                    // is RF or FT, and toward CaparraDeposito otherwise. For NC, only negative
                    // uses count, with their sign flipped. Positive uses are still listed but are
                    // not added to either total.
                    if (model.CassaCorrente.TipoDocumento != "NC")
                    {
                        if (itemAcconto.CassaAcconto.TipoDocumento == "RF" || itemAcconto.CassaAcconto.TipoDocumento == "FT")
                            model.CassaCorrente.Acconto = FunzioniNumeriche.AggiungiValore(model.CassaCorrente.Acconto,itemAcconto.Utilizzo);
                        else
                            model.CassaCorrente.CaparraDeposito = FunzioniNumeriche.AggiungiValore(model.CassaCorrente.CaparraDeposito,itemAcconto.Utilizzo);

                    }
                    else if (itemAcconto.Utilizzo < 0)
                    {
                        if (itemAcconto.CassaAcconto.TipoDocumento == "RF" || itemAcconto.CassaAcconto.TipoDocumento == "FT")
                            model.CassaCorrente.Acconto = FunzioniNumeriche.AggiungiValore(model.CassaCorrente.Acconto, itemAcconto.Utilizzo * -1);
                        else
                            model.CassaCorrente.CaparraDeposito = FunzioniNumeriche.AggiungiValore(model.CassaCorrente.CaparraDeposito, itemAcconto.Utilizzo * -1);
                    }

                }
            }

            // Only the Acconto share comes off the total; CaparraDeposito does not.
            model.CassaCorrente.TotaleDocumento = FunzioniNumeriche.SottraiValore(model.CassaCorrente.TotaleDocumento, model.CassaCorrente.Acconto);
            // newTotale is TotaleDocumento minus the stored UtilizzoAcconti plus Acconto. For
            // example, a gross 100 with 30 from RF and 20 of caparra gives 70 − 50 + 30 = 50.
            var newTotale = FunzioniNumeriche.SottraiValore(model.CassaCorrente.TotaleDocumento, model.UtilizzoAcconti);
            newTotale = FunzioniNumeriche.AggiungiValore(newTotale, model.CassaCorrente.Acconto);

            if (model.CassaCorrente.ListaSospesi.Count() != 0)
            {
                // The first suspended item takes the new total and is removed when that total is
                // zero.
                model.CassaCorrente.ListaSospesi[0].Importo = newTotale.Value;
                if (FunzioniNumeriche.IsNullOrZero(newTotale))
                    model.CassaCorrente.ListaSospesi.RemoveAt(0);
            }

            model.AggiornaContante();

            Close();
        }


        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // With no current row, TextBox_LostFocus does nothing until a row is double-clicked.
            model.AccontoCorrente = null!;
            // The capacity is the total before acconti, for example a total of 70 with an acconto
            // of 30 gives 100.
            model.CapienzaAcconti = FunzioniNumeriche.AggiungiValore(model.CassaCorrente.TotaleDocumento, model.CassaCorrente.Acconto);
            model.UtilizzoAcconti = model.ListaResiduoAcconto.Select(x => x.Utilizzo).Sum();

            // Each row already in use keeps its current amount in UtilizzoPrecedente.
            foreach (var itemAcconto in model.ListaResiduoAcconto.Where(x => x.Utilizzo != 0))
                itemAcconto.UtilizzoPrecedente = itemAcconto.Utilizzo;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null)
                return;

            model.AccontoCorrente = listView1.SelectedItem as Cassaacconti;
            // An unused row is prefilled with the capacity still free, capped at bridator residuo. For
            // example, a capacity of 100 with 60 already used and a residuo of 30 gives 30.
            if (model.AccontoCorrente.Utilizzo == 0)
            {
                model.AccontoCorrente.Utilizzo = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(model.CapienzaAcconti, model.UtilizzoAcconti));
                if (model.AccontoCorrente.Utilizzo > model.AccontoCorrente.Residuo)
                    model.AccontoCorrente.Utilizzo = model.AccontoCorrente.Residuo;
            }
            
            txtImporto.Focus();
        }

        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.AccontoCorrente == null)
                return;

            bool swErrore = false;
            // The sum includes the row just edited, so it is the total that would be used.
            var totAcconto = model.ListaResiduoAcconto.Select(x => x.Utilizzo).Sum();
            // The residue check runs first, and the capacity check only if it passed, so at most
            // one message appears.
            if (model.AccontoCorrente.Utilizzo > model.AccontoCorrente.Residuo)
            {
                MessageBox.Show("Importo superiore al residuo dell'acconto!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swErrore = true;
            }

            if (!swErrore && totAcconto > model.CapienzaAcconti)
            {
                MessageBox.Show("Acconto superiore al totale del documento!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swErrore = true;
            }

            if (swErrore)
            {
                txtImporto.Focus();
            }

            // The sum is stored and the current row is cleared on every path, including after an
            // error message.
            model.UtilizzoAcconti = totAcconto;
            model.AccontoCorrente = null;
        }


    }
}
