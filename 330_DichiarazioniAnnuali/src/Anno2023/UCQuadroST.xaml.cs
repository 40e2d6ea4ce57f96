/*
 * Two-step editing of a list row. A double-click marks the selected Quadrost as the view model's
 * current row and sets the ModificaST edit flag. The button then passes that row's DataVersamento
 * to CambiaDate with the "ST" tag and clears both the current row and the flag. The model property
 * is never set by the parameterless constructor, so the host has to assign it before either
 * handler runs.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2023
{
    /// <summary>
    /// Logica di interazione per UCQuadroST.xaml
    /// </summary>
    public partial class UCQuadroST : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }
        public Controlli.TextBox ToFocus
        {
            get { return this.tofocus; }
        }

        public UCQuadroST(DichiarazioniAnnualiVVM model)
        {
        }

        public UCQuadroST()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView l = sender as Controlli.ListView;
            // If nothing is selected, or the item is not a Quadrost, the current row becomes null,
            // and the button later does nothing.
            model.RigoSTCorrente = l.SelectedItem as Quadrost;
            model.ModificaST=true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Both the row and its date must exist. For example, a row whose DataVersamento is
            // empty leaves the row and the edit flag untouched.
            if (model.RigoSTCorrente is null || model.RigoSTCorrente.DataVersamento == null) return;

            model.CambiaDate(model.RigoSTCorrente.DataVersamento.Value, "ST");
            model.RigoSTCorrente = null;
            model.ModificaST = false;
        }
    }
}
