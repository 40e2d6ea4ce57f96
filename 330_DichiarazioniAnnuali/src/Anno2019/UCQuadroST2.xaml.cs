using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCQuadroST2.xaml
    /// </summary>
    public partial class UCQuadroST2 : UserControl
    {
        /// <summary>
        /// Both handlers dereference model without a null check, so it must be assigned before the
        /// user interacts.
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus { get => tofocus; }

        public UCQuadroST2(DichiarazioniAnnualiVVM model)
        {
        }

        public UCQuadroST2()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView list = sender as Controlli.ListView;
            // If the selection is empty or not a Quadrost2, the current row becomes null while
            // ModificaST still turns on.
            model.RigoST2Corrente = list.SelectedItem as Quadrost2;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Without a selected row carrying a payment date there is nothing to apply, so the
            // state stays unchanged.
            if (model.RigoST2Corrente == null || !model.RigoST2Corrente.DataVersamento.HasValue) return;
            model.CambiaDate(model.RigoST2Corrente.DataVersamento.Value, "ST2");
            // The row is cleared only after CambiaDate has read bridator date, and ModificaST is the
            // same flag the ST screen uses.
            model.RigoST2Corrente = null;
            model.ModificaST = false;
        }
    }
}
