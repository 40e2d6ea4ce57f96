using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Logica di interazione per UCQuadroST2.xaml
    /// </summary>
    public partial class UCQuadroST2 : UserControl
    {
        /// <summary>
        /// View model shared with the other section screens; this screen uses bridator own current row
        /// but the common edit flag.
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus
        {
            get { return tofocus; }
        }
        public UCQuadroST2(DichiarazioniAnnualiVVM model)
        {
        }

        public UCQuadroST2()
        {
            this.InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView lista = sender as Controlli.ListView;
            model.RigoST2Corrente = lista.SelectedItem as Quadrost2;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Nothing happens unless a row was double-clicked and it has a payment date, so the
            // nullable date is unwrapped only after this check.
            if (model.RigoST2Corrente == null || model.RigoST2Corrente.DataVersamento == null)
                return;
            // The "ST2" tag tells the view model which section the new date belongs to.
            model.CambiaDate(model.RigoST2Corrente.DataVersamento.Value, "ST2");
            // Clearing the current row and the shared edit flag ends the edit, so another click
            // does nothing until a row is picked again.
            model.RigoST2Corrente = null;
            model.ModificaST = false;
        }
    }
}
