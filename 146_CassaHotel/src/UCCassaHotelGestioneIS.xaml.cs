/*
 * A WPF user control for settling the open Scadenze of a chosen Clifor. It shares one
 * CassaHotelVVM as DataContext, and that model holds all state and does the loading, the totals
 * and the saving. Choosing a Clifor loads its sospesi and recalculates totals. Double-clicking a
 * scadenza makes it IncPagCorrente, and the Importo and Abbuono boxes then close it on focus loss;
 * each closing path recalculates totals, clears IncPagCorrente and resets swScadenza. The document
 * date box stays disabled until a password dialog succeeds.
 */
using Controlli;
using Microsoft.EntityFrameworkCore.Infrastructure;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using CassaHotel.VVModel;
using CassaHotel.Model;
using Libreria.PartiteAperte;

namespace CassaHotel
{
    public partial class UCCassaHotelGestioneIS : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// Set only by the model-taking constructor, which also makes it the DataContext, so
        /// bindings and handlers work on the same instance.
        /// </summary>
        private CassaHotelVVM model = null;

        public UCCassaHotelGestioneIS()
        {
            InitializeComponent();
        }

        public UCCassaHotelGestioneIS(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

            // Both date controls are shown, but the box's IsEnabled is changed only by the
            // double-click password path below.
            this.lblDataDocumento.Visibility = System.Windows.Visibility.Visible;
			this.txtDataDocumento.Visibility= System.Windows.Visibility.Visible;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // A nonzero TotaleImporto or TotaleAbbuono means amounts were entered; answering No
            // keeps the user on the page.
            if (model.TotaleImporto != 0 || model.TotaleAbbuono != 0)
            {
                if (System.Windows.MessageBox.Show("Confermi l'annullamento dell'operazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;
            }

            Libreria.InfoPage.EsciPage(model.ListaUC);
		}

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Saving is skipped only when both totals are zero and no scadenza has a nonzero
            // Importo; for example, totals 0 and 0 with one row at Importo 50 still saves.
            if (model.TotaleImporto == 0 && model.TotaleAbbuono == 0 && model.ListaScadenze.Where(x=>x.Importo != 0).Count() == 0) return;

            model.Aggiorna();
        }

        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ContiDifferitiCorrente == null) return;

            // Marks every conto of the current set; with no current set nothing changes.
            foreach (ContoDifferito conto in model.ContiDifferitiCorrente.ListaConti) conto.Selezione = true;
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ContiDifferitiCorrente == null) return;

            foreach (ContoDifferito conto in model.ContiDifferitiCorrente.ListaConti) conto.Selezione = false;
        }

        private void cboClifor_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
			if (cboClifor.SelectedItem == null) return;

            Clifor clifor = lstScadenze.SelectedItem as Clifor;
            // The sospesi for the new Clifor are loaded first, so the totals are computed over the
            // new list.
            model.CaricaSospesi();
            model.CalcoloTotaliScadenze();
        }

        private void lstScadenze_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstScadenze.SelectedItem == null) return;

            // Focusing txtImporto next fires txtImporto_GotFocus, which prefills the residual when
            // Importo is still zero.
            model.IncPagCorrente = lstScadenze.SelectedItem as Scadenze;
			txtImporto.Focus();
            // swScadenza marks an item under edit; ChiudiIncpag and the Abbuono handler reset it.
            model.swScadenza = true;
        }

        private void txtImporto_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Magnitudes are compared, so negative residuals behave the same. Overpayment turns
            // the excess into Abbuono: Residuo 100 and Importo 120 give Abbuono -20, then the item
            // closes. Importo 80 of 100 sends focus to Abbuono, and an exact match closes at once.
            if (Math.Abs(model.IncPagCorrente.Importo) > Math.Abs(model.IncPagCorrente.Residuo))
            {
                model.IncPagCorrente.Abbuono = model.IncPagCorrente.Residuo - model.IncPagCorrente.Importo;
                ChiudiIncpag();
            }
            else
            {
                if (Math.Abs(model.IncPagCorrente.Importo) < Math.Abs(model.IncPagCorrente.Residuo)) txtAbbuono.Focus();
                else ChiudiIncpag();
            }
        }

        /// <summary>
        /// Totals are recalculated while IncPagCorrente is still set, and only then is it cleared
        /// along with the flag.
        /// </summary>
        private void ChiudiIncpag()
        {
            model.CalcoloTotaliScadenze();
            model.IncPagCorrente = null;
            model.swScadenza = false;
        }

        private void txtAbbuono_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Rejects any case where Importo plus Abbuono exceeds Residuo in magnitude: Residuo
            // 100, Importo 80, Abbuono 30 gives 110. Handling the preview event cancels the focus
            // change, so the user stays in the box.
            if (Math.Abs(model.IncPagCorrente.Importo) + Math.Abs(model.IncPagCorrente.Abbuono) > Math.Abs(model.IncPagCorrente.Residuo))
            {
                System.Windows.MessageBox.Show("Abbuono errato!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                e.Handled = true;
            }
            else
            {
                // Valid input closes the item with the same steps as ChiudiIncpag.
                model.CalcoloTotaliScadenze();
                model.IncPagCorrente = null;
                model.swScadenza = false;
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
			// An IS document offers only ListaClifor; any other TipoDocumento gets
			// ListaCliforCompleta.
			if(model.CassaCorrente.TipoDocumento == "IS") cboClifor.ItemsSource = model.ListaClifor;
			else cboClifor.ItemsSource = model.ListaCliforCompleta;
			
			if (model.swCliforIncassi) cboClifor.Focus();
        }

        private void txtImporto_GotFocus(object sender, RoutedEventArgs e)
        {
            // The residual is prefilled only when nothing is entered, so returning to the box
            // keeps a typed amount. SelectAll lets the next keystroke replace the prefill.
            if(model.IncPagCorrente.Importo == 0)
            {
                model.IncPagCorrente.Importo = model.IncPagCorrente.Residuo;
                txtImporto.SelectAll();
            }
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();
        }

        private void btnSaldoTotale_Click(object sender, RoutedEventArgs e)
        {
            model.SaldoTotale();

        }

        private void TextBox_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // An already enabled box means the date was unlocked, so no second prompt appears.
            if (txtDataDocumento.IsEnabled) return;

            GestioneAnagrafica.WPFInputPassword wpf = new GestioneAnagrafica.WPFInputPassword("", "DATACASSA");

            wpf.ShowDialog();
            // A dialog closed without a result (null) and a refused one (false) both leave the
            // date locked.
            if (wpf.DialogResult == null || wpf.DialogResult == false) return;

            txtDataDocumento.IsEnabled = true;
            // The model is told the date may now change.
            model.swAbilitaVariazione = true;
            txtDataDocumento.Focus();
        }
    }
}
