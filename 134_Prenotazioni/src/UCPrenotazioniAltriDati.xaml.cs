/*
 * Shows the booking's other data: the cancellation policy choice and the payment details. The
 * constructor fills ListaTipiPolitiche from ListaTipiPoliticheCompleta, dropping obsolete entries
 * but keeping the one already set on the current item so the binding can still show it. Save is
 * enabled only when the item has an incasso type or a card number. This is rechecked on load and
 * whenever the card field or combo loses focus. Recupera and Salva hand off to the model.
 */
#region Using Directives

using System.CodeDom.Compiler;
using System.Windows;
using System.Windows.Controls;


#endregion Using Directives

namespace Prenotazioni
{
    #region Using Directives

    using Prenotazioni.Model;
    using System.Collections.ObjectModel;
    using System.Linq;

    #endregion Using Directives

    /// <summary>
    /// Logica di interazione per UCPrenotazioniAltriDati.xaml
    /// </summary>
    public partial class UCPrenotazioniAltriDati
    {
        private VVModel.PrenotazioniVVM model;

        public UCPrenotazioniAltriDati(VVModel.PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

            // Example: with policy A active, B marked swObsoleto true, and the item pointing at B,
            // the else branch gives A and B, while an item with no policy gets only A. A null
            // swObsoleto counts as active.
            if (model.ItemCorrente == null
                || (model.ItemCorrente != null && !model.ItemCorrente.IdCancellationPolicy.HasValue)
                )
            {
                model.ListaTipiPolitiche = new ObservableCollection<Cancellationpolicy>(model.ListaTipiPoliticheCompleta.Where(x => x.swObsoleto == null || x.swObsoleto == false));
            }
            else
            {
                model.ListaTipiPolitiche = new ObservableCollection<Cancellationpolicy>(model.ListaTipiPoliticheCompleta.Where(x => (x.swObsoleto == null || x.swObsoleto == false) || x.Id == model.ItemCorrente.IdCancellationPolicy));
            }
        }

        private void CCNumero_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.ItemCorrente.AnagraficaCliente != null)
            {
                // An invalid card number only shows a warning; the value stays, and saving still
                // depends on AbilitaSalvataggio.
                if (!GestioneAnagrafica.Varie.ControlloCartaCredito(model.ItemCorrente.AnagraficaCliente.CCNumero)) MessageBox.Show("Numero carta incorretto!", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
            }

            AbilitaSalvataggio();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Runs only with a nonzero IdAnagrafica; otherwise the buttons keep the state set in
            // XAML. Recupera is enabled when the client record has an incasso type or card number
            // to copy.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.IdAnagrafica))
            {
                if (model.ItemCorrente.AnagraficaCliente.IdTipoIncasso.HasValue || !string.IsNullOrEmpty(model.ItemCorrente.AnagraficaCliente.CCNumero))
                    btnRecupera.IsEnabled = true;
                else
                    btnRecupera.IsEnabled = false;

                AbilitaSalvataggio();
            }
        }

        private void AbilitaSalvataggio()
        {
            // Checks the item's own fields rather than the client record's, so the button reflects
            // what would be saved.
            if (model.ItemCorrente.IdTipoIncasso.HasValue || !string.IsNullOrEmpty(model.ItemCorrente.CCNumero))
                btnSalva.IsEnabled = true;
            else
                btnSalva.IsEnabled = false;
        }

        private void btnRecupera_Click(object sender, RoutedEventArgs e)
        {
            model.RecuperaDatiPagamento();
        }

        private void btnSalva_Click(object sender, RoutedEventArgs e)
        {
            model.SalvaDatiPagamento();
        }

        private void ComboBox_LostFocus(object sender, RoutedEventArgs e)
        {
            AbilitaSalvataggio();
        }
    }
}
