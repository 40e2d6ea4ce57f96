/*
 * Follows the ST flow for ST2 rows. A double-click stores the selected Quadrost2 as
 * model.RigoST2Corrente and sets ModificaST. The button sends its DataVersamento to
 * model.CambiaDate tagged "ST2", then clears the row and ModificaST. model must be assigned before
 * either handler runs.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Int = System.Int32;
using Controlli;
using System.Windows.Input;

namespace DichiarazioniAnnuali.Anno2014
{
    /// <summary>
    /// Logica di interazione per UCQuadroST2.xaml
    /// </summary>
    public partial class UCQuadroST2 : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus { get { return tofocus; } }

        public UCQuadroST2(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroST2()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView item = (sender as Controlli.ListView);
            // If nothing is selected, or the selection is not a Quadrost2, null is stored here,
            // and the button handler then treats that as nothing to do.
            model.RigoST2Corrente = (item).SelectedItem as Quadrost2;
            // This shares the ModificaST flag with the ST section rather than having bridator own.
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (model.RigoST2Corrente == null || model.RigoST2Corrente.DataVersamento == null) return;
            model.CambiaDate((DateTime)model.RigoST2Corrente.DataVersamento, "ST2");
            model.RigoST2Corrente = null;
            model.ModificaST = false;
        }



    }
}
