/*
 * Sets up the events panel of the payslip calculation, with every action forwarded to the shared
 * CalcoloCedoliniVVM. Double-clicking an event in the list makes it the current event, subscribes
 * the view model to its previous-month check and, for type "P" events, fills its sick-pay settings
 * from the current employee before enabling event editing. The button and the type combo both
 * reach GestioneEvento, which creates a new event and shows its page only when the employee has
 * Minimi. FocusTipoEvento is set by the button and cleared on load and when the combo loses focus.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using CalcoloCedolini.Model;
using CalcoloCedolini.VVModel;
using Libreria;
using Libreria.GestioneTabelle;

namespace CalcoloCedolini
{
    /// <summary>
    /// Logica di interazione per UCCalcoloCedoliniEventi.xaml
    /// </summary>
    public partial class UCCalcoloCedoliniEventi : UserControl
    {
        /// <summary>
        /// Shared view model, also set as DataContext so the XAML bindings and these handlers work
        /// on the same state.
        /// </summary>
        CalcoloCedoliniVVM model;
        public UCCalcoloCedoliniEventi(CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// With nothing selected the double-click is ignored and the current event is left as it
        /// was.
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null)
                return;
            model.EventoCorrente = listView1.SelectedItem as Cedolinieventi;

            // agggiungo agli eventi che agevolano la gestione della mattia in edilizia
            model.EventoCorrente.VerificaImponibileMesePrecedente += model.EventoCorrente_VerificaImponibileMesePrecedente;
            // Only events of type "P" get the sick-pay fields below; other types go straight to
            // AttivaControlloEvento.
            if (model.EventoCorrente.Tipo == "P")
            {
                // "O" gives "O", or "M" when the contract's TipoRetribuzione is "M"; "I" and "M"
                // both give "I"; any other value leaves TipoRetribuzioneMalattia unchanged.
                switch (model.DipendenteCorrente.Qualifica.TipoMalattia)
                {
                    case "O":
                        model.EventoCorrente.TipoRetribuzioneMalattia = "O";
                        if(model.DipendenteCorrente.Rapportolavorovarianti.TipoRetribuzione=="M")
                            model.EventoCorrente.TipoRetribuzioneMalattia = "M";
                        break;
                    case "I":
                    case "M":
                        model.EventoCorrente.TipoRetribuzioneMalattia = "I";
                        break;
                }
                // swCalcoloSeste is true only when the weekly schedule type is exactly "5", and
                // false for every other value.
                if (model.DipendenteCorrente.Rapportolavorovarianti.TipoOrarioSettimanale == "5")
                    model.EventoCorrente.swCalcoloSeste = true;
                else
                    model.EventoCorrente.swCalcoloSeste = false;
                // Runs after both flags are set, so the totals use them.
                model.EventoCorrente.AggiornaTotali();
            }

            model.AttivaControlloEvento();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CanvasEventi = CanvasEventi;
            model.FocusTipoEvento = false;
        }

        /// <summary>
        /// With events already drawn on the canvas the click only clears them; otherwise it
        /// preselects the first type whose Codice is "M", or null if none matches.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.FocusTipoEvento = true;
            CmbTipoEvento.Focus();
            if (CanvasEventi.Children.Count != 0)
                CanvasEventi.Children.Clear();
            else
                model.TipoEventoCorrente = (from x in model.ListaEventiCedolino where x.Codice == "M" select x).FirstOrDefault();
            GestioneEvento();
        }

        private void CmbTipoEvento_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Selection changes while the combo is disabled create no event.
            if (!CmbTipoEvento.IsEnabled)
                return;
            GestioneEvento();
        }

        private void GestioneEvento()
        {
            // Without Minimi no event is created and no page is shown.
            if (model.DipendenteCorrente.Minimi == null)
                return;
            // The new event is created before its page is shown.
            model.NuovoEvento();
            model.VediPageEvento();
        }

        private void CmbTipoEvento_LostFocus(object sender, RoutedEventArgs e)
        {
            model.FocusTipoEvento = false;
        }
    }
}
