/*
 * Code-behind for the TFR history entry screen. All state lives in the shared TfrStoricoVVM. The
 * date LostFocus handlers rebuild one Datianno row per year. The ImponibileTFR, ImponibileCtr and
 * MesiUtili handlers then compute the selected row's quota, revaluation, contribution and
 * Progressivo, and move on to the next year. Because revaluation and Progressivo come from the
 * previous row's Progressivo, years have to be completed in order. The buttons hand the
 * calculation and the printing over to the view model.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using LibreriaPaghe;
using TfrStorico.Model;
using TfrStorico.VVModel;

namespace TfrStorico
{
    /// <summary>
    /// Logica di interazione per UCTfrStorico.xaml
    /// </summary>
    public partial class UCTfrStorico : UserControl
    {
        private TfrStoricoVVM model = null;

        /// <summary>
        /// This constructor leaves model and DataContext unset; only the other constructor gives
        /// the handlers a view model.
        /// </summary>
        public UCTfrStorico()
        {
            InitializeComponent();
        }

        public UCTfrStorico(TfrStoricoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("TfrStorico");
        }

        private void btnCalcolo_Click(object sender, RoutedEventArgs e)
        {
            model.CalcoloTfr();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaTfr();
        }

        private void DataInizio_LostFocus(object sender, RoutedEventArgs e)
        {
            ControlloAnni();
        }

        private void DataFine_LostFocus(object sender, RoutedEventArgs e)
        {
            ControlloAnni();
        }

        /// <summary>
        /// Runs only when both dates are set.
        /// </summary>
        private void ControlloAnni()
        {
            if (!this.model.Dati.DataInizio.IsNullOrZero()
                && !this.model.Dati.DataFine.IsNullOrZero())
            {
                // Counts calendar years inclusively: 1998 to 2002 gives 5.
                int anni = model.Dati.DataFine.Year - model.Dati.DataInizio.Year + 1;
                // Rebuilds only if the row count or the first year has changed, so figures already
                // typed survive a focus change. Changing only the month of a date keeps the old
                // rows and their month counts.
                if (this.model.Dati.ListaAnni.Count() != anni
                    || this.model.Dati.ListaAnni.First().Anno != this.model.Dati.DataInizio.Year)
                {
                    // A new collection is assigned, not cleared, so the ListaAnni setter raises
                    // its change notification.
                    this.model.Dati.ListaAnni = new ObservableCollection<Datianno>();
                    for (int anno = this.model.Dati.DataInizio.Year; anno <= this.model.Dati.DataFine.Year; anno++)
                    {
                        Datianno DA = new Datianno();
                        DA.Anno = anno;
                        DA.MesiUtili = 12;
                        // The last year counts up to bridator end month and the first year drops the
                        // months before bridator start month; a single-year range applies both, so
                        // March to June gives 6 minus 2, that is 4.
                        if (anno == this.model.Dati.DataFine.Year)
                            DA.MesiUtili = this.model.Dati.DataFine.Month;
                        if (anno == this.model.Dati.DataInizio.Year)
                            DA.MesiUtili = DA.MesiUtili - (this.model.Dati.DataInizio.Month - 1);
                        // Mesi keeps the whole-month count before scaling. At 50% part time, 12
                        // months gives Mesi 12 and MesiUtili 12 * 50 / 100 = 6.
                        DA.Mesi = (int)DA.MesiUtili;
                        if(model.Dati.PercentualePT!=0)
                            DA.MesiUtili = (DA.MesiUtili * (decimal)this.model.Dati.PercentualePT / (decimal)100).Arrotonda(2);

                        this.model.Dati.ListaAnni.Add(DA);
                    }
                    // The first year becomes the row under edit.
                    this.model.DatiAnnuali = this.model.Dati.ListaAnni.First();
                }
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
        }

        private void txtImponibileTFR_LostFocus(object sender, RoutedEventArgs e)
        {
            // Reset first, so the first year, a row not found, or a coefficient of 1 or less all
            // leave zero revaluation.
            this.model.DatiAnnuali.Rivalutazione = 0;
            // For example, an ImponibileTFR of 27000 gives a QuotaTFR of 27000 / 13.5 = 2000.
            this.model.DatiAnnuali.QuotaTFR = (this.model.DatiAnnuali.ImponibileTFR / (decimal)13.5).Arrotonda(2);
            if (this.model.DatiAnnuali.Anno != this.model.Dati.DataInizio.Year)
            {
                int pos = this.model.Dati.ListaAnni.IndexOf(this.model.DatiAnnuali);
                // pos is -1 when the row is not in the list and 0 for the first row; neither has a
                // previous Progressivo to revalue.
                if(pos < 1)
                    return;
                // The coefficient is taken at index 12 for a full year; in the final year it is
                // taken at the end date's month.
                DatiVariabili dv = new DatiVariabili(this.model.DatiAnnuali.Anno, 12);
                var cRiv = dv.CoefficientiRivalutazione[12];
                if (this.model.DatiAnnuali.Anno == this.model.Dati.DataFine.Year)
                    cRiv= dv.CoefficientiRivalutazione[this.model.Dati.DataFine.Month];
                if (cRiv > 1)
                {
                    decimal prev = this.model.Dati.ListaAnni[pos - 1].Progressivo;
                    // Revaluation is prev × (cRiv − 1). With prev 10000 and cRiv 1.02 that is 200,
                    // which becomes 178 for years 2001 to 2014 (× 0.89) and 166 from 2015 (×
                    // 0.83).
                    this.model.DatiAnnuali.Rivalutazione = (prev * cRiv - prev).Arrotonda(2);
                    if(this.model.DatiAnnuali.Anno > 2000 && this.model.DatiAnnuali.Anno < 2015)
                        this.model.DatiAnnuali.Rivalutazione = (this.model.DatiAnnuali.Rivalutazione * (decimal)0.89).Arrotonda(2);
                    else if (this.model.DatiAnnuali.Anno >= 2015)
                        this.model.DatiAnnuali.Rivalutazione = (this.model.DatiAnnuali.Rivalutazione * (decimal)0.83).Arrotonda(2);
                }
            }
        }

        private void txtImponibileCtr_LostFocus(object sender, RoutedEventArgs e)
        {
            // Zeroed first so that clearing ImponibileCtr also clears the contribution. For
            // example, 20000 × 0.005 = 100.
            this.model.DatiAnnuali.ContributoIvs = 0;
            if (!this.model.DatiAnnuali.ImponibileCtr.IsNullOrZero())
                this.model.DatiAnnuali.ContributoIvs = (this.model.DatiAnnuali.ImponibileCtr * (decimal)0.005).Arrotonda(2);
        }

        private void txtMesiUtili_LostFocus(object sender, RoutedEventArgs e)
        {
            // Leaving the field with Shift held skips both the recomputation and the move to the
            // next year.
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;
            // Progressivo is built from the QuotaTFR, Rivalutazione and ContributoIvs the row
            // holds at this moment, so the handlers for those fields need to have run first.
            this.model.DatiAnnuali.Progressivo = 0;
            int pos = model.Dati.ListaAnni.IndexOf(this.model.DatiAnnuali);
            if (this.model.DatiAnnuali.Anno != this.model.Dati.DataInizio.Year)
                this.model.DatiAnnuali.Progressivo = model.Dati.ListaAnni[pos-1].Progressivo;
            this.model.DatiAnnuali.Progressivo += this.model.DatiAnnuali.QuotaTFR;
            this.model.DatiAnnuali.Progressivo += this.model.DatiAnnuali.Rivalutazione;
            this.model.DatiAnnuali.Progressivo -= this.model.DatiAnnuali.ContributoIvs;
            this.model.DatiAnnuali.Progressivo -= this.model.DatiAnnuali.Anticipi;
            // Except in the final year, moves to the next row and puts focus back on
            // ImponibileTFR, so that entry steps through the years one by one.
            if (this.model.DatiAnnuali.Anno != this.model.Dati.DataFine.Year)
            {
                this.model.DatiAnnuali = model.Dati.ListaAnni[pos + 1];
                txtImponibileTFR.Focus();
            }
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem != null)
            {
                // A double-click picks any row for editing.
                this.model.DatiAnnuali = listView1.SelectedItem as Datianno;
                txtImponibileTFR.Focus();
            }
        }

        private void txtImponibileCtr_GotFocus(object sender, RoutedEventArgs e)
        {
            // Pre-fills the contribution base from ImponibileTFR only while it is still zero, so a
            // value typed earlier is kept.
            if (this.model.DatiAnnuali.ImponibileCtr == 0)
                this.model.DatiAnnuali.ImponibileCtr = this.model.DatiAnnuali.ImponibileTFR;
        }
    }

}
