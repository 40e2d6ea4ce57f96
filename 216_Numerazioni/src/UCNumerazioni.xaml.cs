/*
 * Code-behind for the numerazioni list. It forwards button, double-click and combo events to a
 * shared NumerazioniVVM, which is also the DataContext. Choosing a type reloads the list, decides
 * whether btnNuovo is enabled and whether the utilizzo button shows, and then reapplies the
 * filters.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using GestioneAnagrafica.Model;
using Libreria;
using Numerazioni.VVModel;

namespace Numerazioni
{
    /// <summary>
    /// Logica di interazione per UCNumerazioni.xaml
    /// </summary>
    public partial class UCNumerazioni : UserControl
    {
        private NumerazioniVVM model = null;

        public UCNumerazioni(NumerazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Numerazioni");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // If nothing is selected, or the item is not a Numerazioni.Model.Numerazioni, the as
            // cast yields null and that null is passed to Modifica.
            model.Modifica(listView1.SelectedItem as Numerazioni.Model.Numerazioni);
        }

        private void cmbTipinumerazioni_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.GetNumerazioni();
            // Counts the five Richiesta flags that are true; a type with only RichiestaAnno and
            // RichiestaAzienda set gives 2.
            int attivo = 0;
            if (model.TipinumerazioniCorrente.RichiestaAzienda == true) attivo++;
            if (model.TipinumerazioniCorrente.RichiestaAttivita == true) attivo++;
            if (model.TipinumerazioniCorrente.RichiestaAnno == true) attivo++;
            if (model.TipinumerazioniCorrente.RichiestaCodiceNum == true) attivo++;
            if (model.TipinumerazioniCorrente.RichiestaCodiceAlf == true) attivo++;

            // btnNuovo is disabled only when no flag is set and the list already has entries. For
            // example, 0 flags with 3 entries disables it, 0 flags with an empty list enables it,
            // and any flag enables it.
            if (attivo == 0 && model.ListaNumerazioni.Count !=0) btnNuovo.IsEnabled = false; else btnNuovo.IsEnabled = true;

            // Only the codes C59 and DOCMAG show the utilizzo button; Hidden keeps its layout
            // space.
            if (model.TipinumerazioniCorrente.Codice == "C59" || model.TipinumerazioniCorrente.Codice == "DOCMAG") model.TastoUtilizzoVisibile = Visibility.Visible;
            else model.TastoUtilizzoVisibile = Visibility.Hidden;

            // Runs after GetNumerazioni and the checks above, so the filters apply to the list
            // just reloaded.
            model.ApplicaFiltri();
        }

        private void ApplicaFiltri(object sender, RoutedEventArgs e)
        {
            model.ApplicaFiltri();
        }

        private void btnNuovo_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // A right click on btnNuovo runs UtilizzoCorrispettivi instead of adding an item.
            model.UtilizzoCorrispettivi();
        }
    }
}
