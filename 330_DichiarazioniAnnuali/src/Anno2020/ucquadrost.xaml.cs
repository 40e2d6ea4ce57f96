using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Logica di interazione per UCQuadroST.xaml
    /// </summary>
    public partial class UCQuadroST : UserControl
    {
        /// <summary>
        /// View model shared with the other section screens; the handlers below read and write bridator
        /// current row and edit flag.
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus
        {
            get { return tofocus; }
        }

        public UCQuadroST(DichiarazioniAnnualiVVM model)
        {
        }

        public UCQuadroST()
        {
            this.InitializeComponent();
        }


        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView lista = sender as Controlli.ListView;
            model.RigoSTCorrente = lista.SelectedItem as Quadrost;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Nothing happens unless a row was double-clicked and it has a payment date, so the
            // nullable date is unwrapped only after this check.
            if (model.RigoSTCorrente == null || model.RigoSTCorrente.DataVersamento == null)
                return;
            // The "ST" tag tells the view model which section the new date belongs to.
            model.CambiaDate(model.RigoSTCorrente.DataVersamento.Value, "ST");
            // Clearing the current row and the edit flag ends the edit, so another click does
            // nothing until a row is picked again.
            model.RigoSTCorrente = null;
            model.ModificaST = false;
        }
    }
}
