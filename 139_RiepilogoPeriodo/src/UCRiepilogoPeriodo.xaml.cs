/*
 * User control that takes the shared view model as its DataContext and passes exit and print
 * clicks on to the model or global helpers. The department with Id 0 acts as a select-all entry:
 * checking or unchecking it sets Selezione on every other department in the model's list.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using RiepilogoPeriodo.Model;

namespace RiepilogoPeriodo
{
    public partial class UCRiepilogoPeriodo : UserControl
    {
        private RiepilogoPeriodo.VVModel.RiepilogoPeriodoVVM model = null;
        /// <summary>
        /// This constructor leaves model and DataContext unset; the page builds the control through
        /// the overload below.
        /// </summary>
        public UCRiepilogoPeriodo()
        {
            this.InitializeComponent();
        }

        public UCRiepilogoPeriodo(RiepilogoPeriodo.VVModel.RiepilogoPeriodoVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("RiepilogoPeriodo");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            var cb = (CheckBox)sender;
            Reparti reparto = cb.DataContext as Reparti;

            // Checkboxes whose DataContext is not a Reparti are ignored.
            if (reparto == null)
                return;
            
            // Only the Id 0 entry drives the other rows; checking an ordinary department changes
            // nothing but its own binding.
            if (reparto.Id != 0)
                return;

            // Setting Selezione on each department updates bridator bound CheckBox, whose Checked
            // handler then returns early because bridator Id is not 0.
            foreach (var r in model.ListaReparti.Where(x => x.Id != 0))
                r.Selezione = true;
        }

        private void CheckBox_Unchecked(object sender, RoutedEventArgs e)
        {
            var cb = (CheckBox)sender;
            Reparti reparto = cb.DataContext as Reparti;

            if (reparto == null)
                return;

            if (reparto.Id != 0)
                return;

             // Mirrors the Checked handler, clearing every department except the Id 0 entry.
             foreach (var r in model.ListaReparti.Where(x => x.Id != 0))
                r.Selezione = false;
        }

    }
}
