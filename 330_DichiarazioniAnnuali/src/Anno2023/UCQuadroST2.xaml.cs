/*
 * Two-step editing of a list row. A double-click marks the selected Quadrost2 as the view model's
 * current row and raises the same ModificaST flag used by the ST screen. The button then sends
 * that row's DataVersamento to CambiaDate with the "ST2" tag and resets the current row and the
 * flag. The host must assign the model property first, because the parameterless constructor never
 * sets it.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2023
{
    /// <summary>
    /// Logica di interazione per UCQuadroST2.xaml
    /// </summary>
    public partial class UCQuadroST2 : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }
        public Controlli.TextBox ToFocus
        {
            get { return this.tofocus; }
        }

        public UCQuadroST2(DichiarazioniAnnualiVVM model)
        {
        }

        public UCQuadroST2()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView l = sender as Controlli.ListView;
            // A selection that is empty or not a Quadrost2 yields null, so a later button click
            // returns early.
            model.RigoST2Corrente = l.SelectedItem as Quadrost2;
            model.ModificaST=true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // When either check fails, the method returns before anything changes, so the edit
            // flag stays raised.
            if (model.RigoST2Corrente is null || model.RigoST2Corrente.DataVersamento is null) return;
            model.CambiaDate(model.RigoST2Corrente.DataVersamento.Value,"ST2");
            model.RigoST2Corrente = null;
            model.ModificaST = false;
        }

    }
}
