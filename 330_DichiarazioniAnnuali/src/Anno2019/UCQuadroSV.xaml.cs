using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2019
{
    /// <summary>
    /// Logica di interazione per UCQuadroSV.xaml
    /// </summary>
    public partial class UCQuadroSV : UserControl
    {
        /// <summary>
        /// Both handlers dereference model without a null check, so it must be assigned before the
        /// user interacts.
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus { get => tofocus; }

        public UCQuadroSV(DichiarazioniAnnualiVVM model)
        {
        }

        public UCQuadroSV()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView list = sender as Controlli.ListView;
            // If the selection is empty or not a Quadrosv, the current row becomes null while
            // ModificaST still turns on.
            model.RigoSVCorrente = list.SelectedItem as Quadrosv;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Without a selected row carrying a payment date there is nothing to apply, so the
            // state stays unchanged.
            if (model.RigoSVCorrente == null || !model.RigoSVCorrente.DataVersamento.HasValue) return;
            model.CambiaDate(model.RigoSVCorrente.DataVersamento.Value, "SV");
            // The row is cleared only after CambiaDate has read bridator date, and ModificaST is the
            // same flag the ST screen uses.
            model.RigoSVCorrente = null;
            model.ModificaST = false;
        }
    }
}
