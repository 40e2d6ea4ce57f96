/*
 * Lets the user pick an ST row by double-clicking the list, then apply that row's DataVersamento
 * through the shared view-model. The model property must be assigned from outside before either
 * handler runs, because both dereference it.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCQuadroST.xaml
    /// </summary>
    public partial class UCQuadroST : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus { get => tofocus; }

        public UCQuadroST(DichiarazioniAnnualiVVM model)
        {
        }

        public UCQuadroST()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView list = sender as Controlli.ListView;
            // If the selected item is null or not a Quadrost, RigoSTCorrente becomes null and the
            // button handler then does nothing.
            model.RigoSTCorrente = list.SelectedItem as Quadrost;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // The handler does nothing when there is no current row or when its DataVersamento has
            // no value.
            if (model.RigoSTCorrente == null || !model.RigoSTCorrente.DataVersamento.HasValue) return;
            model.CambiaDate(model.RigoSTCorrente.DataVersamento.Value, "ST");
            // The row is cleared only after CambiaDate has read bridator date, which ends the edit.
            model.RigoSTCorrente = null;
            model.ModificaST = false;
        }
    }
}
