/*
 * Dialog bound to ArticoliVVM for requirement parameters, with the quantity box focused on load.
 * When keyboard focus leaves the deposit combo, both flags are set from IdDepositoFabbisogno. When
 * it leaves the value-type combo, only swValorizzato is set from TipoValore. The combo left last
 * decides swValorizzato.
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
    /// Logica di interazione per WPFArticoliFabbisognoDistintaBase.xaml
    /// </summary>
    public partial class WPFArticoliFabbisognoDistintaBase : Window
    {
        ArticoliVVM model = null;

        public WPFArticoliFabbisognoDistintaBase()
        {
        }

        public WPFArticoliFabbisognoDistintaBase(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtQuantita.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void cmbDeposito_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // For example, with a deposit chosen and TipoValore still null, leaving this combo
            // sets swValorizzato true anyway.
            if (model.IdDepositoFabbisogno != null)
            {
                model.swValorizzazione = true;
                model.swValorizzato = true;
            }
            else
            {
                model.swValorizzazione = false;
                model.swValorizzato = false;
            }
        }

        private void cmbTipoValore_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // This overrides what the deposit combo set, even when no deposit is chosen.
            if (model.TipoValore != null)
                model.swValorizzato = true;
            else
                model.swValorizzato = false;
        }
    }
}
