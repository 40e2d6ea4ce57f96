/*
 * User control for editing an article's units of measure, bound to a shared ArticoliVVM through
 * DataContext. On load it stores its own height in AltezzaPannello, clears swUnitaMisure and
 * applies the load and unload type rules to ItemUmCorrente. Those same rules run again whenever
 * either type combo changes selection. A double click sends the selected unit to ModificaUm, the
 * add button calls AggiungiUm, and exit goes through EsciPageGestione.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using Articoli.Model;
using GestioneAnagrafica.Model;
using Articoli.VVModel;
using Controlli;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticolUnitaMisure.xaml
    /// </summary>
    public partial class UCArticolUnitaMisure : UserControl
    {
        /// <summary>
        /// Only the constructor taking a view-model sets this, and every handler below dereferences
        /// it.
        /// </summary>
        ArticoliVVM model = null;

        /// <summary>
        /// Calls neither InitializeComponent nor sets the model or DataContext.
        /// </summary>
        public UCArticolUnitaMisure()
        {
        }

        public UCArticolUnitaMisure(ArticoliVVM model)
        {
            InitializeComponent();

            this.model = model;
            // The bindings resolve against the caller's instance, so edits here appear in any
            // other view sharing the same model.
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            model.swUnitaMisure = false;
            // Both rules run on load so the two flags match the current unit before the user
            // touches the combos.
            ctrTipoCarico();
            ctrTipoScarico();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void lstArticoliUm_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is cast directly, so with nothing selected ModificaUm receives null.
            model.ModificaUm((Articoliunitamisure)lstArticoliUm.SelectedItem);
        }

        private void btnAggiungiUm_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiUm();
            // Focus goes to the unit combo only after AggiungiUm has run.
            cmbUnitaMisura.Focus();
        }

        private void ctrTipoCarico()
        {
            // With no current unit, neither the coefficient nor the flag changes and the old flag
            // value stays.
            if (model.ItemUmCorrente != null)
            {
                // Type "P" forces the load coefficient to 0 and turns bridator flag off; any other
                // value, empty included, turns the flag on and keeps the coefficient.
                if (model.ItemUmCorrente.TipoCarico == "P")
                {
                    // For example, TipoCarico "P" with coefficient 2.5 leaves the coefficient at 0
                    // and swTipoCarico false.
                    model.ItemUmCorrente.CoefficienteCarico = 0;
                    model.swTipoCarico = false;
                }
                else
                {
                    model.swTipoCarico = true;
                }
            }
        }

        private void ctrTipoScarico()
        {
            if (model.ItemUmCorrente != null)
            {
                // Same rule as for loading: "P" zeroes the unload coefficient and clears bridator flag.
                if (model.ItemUmCorrente.TipoScarico == "P")
                {
                    model.ItemUmCorrente.CoefficienteScarico = 0;
                    model.swTipoScarico = false;
                }
                else
                {
                    model.swTipoScarico = true;
                }
            }
        }

        private void cmbtipocarico_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            ctrTipoCarico();
        }

        private void cmbTipoScarico_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            ctrTipoScarico();
        }
    }
}
