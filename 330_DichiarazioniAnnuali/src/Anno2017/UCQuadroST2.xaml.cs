/*
 * Edits ST2 rows through the same view model as the ST panel. A double-click makes the selected
 * Quadrost2 row current, and the button sends its DataVersamento with section code "ST2" to
 * CambiaDate, then clears it. This panel raises and lowers the same ModificaST flag the ST panel
 * uses.
 */
namespace DichiarazioniAnnuali.Anno2017
{
    using DichiarazioniAnnuali.Model;
    using DichiarazioniAnnuali.VVModel;
    using Microsoft.EntityFrameworkCore;
    using System.Windows;
    using System.Windows.Controls;
    using System.Windows.Input;



    /// <summary>
    /// Logica di interazione per UCQuadroST2.xaml
    /// </summary>
    public partial class UCQuadroST2 : UserControl
    {

        /// <summary>
        /// Model
        /// </summary>
        public DichiarazioniAnnualiVVM model { get; set; }

        /// <summary>
        /// To focus
        /// </summary>
        public Controlli.TextBox ToFocus
        {
            get { return this.tofocus; }
        }

        /// <summary>
        /// Costruttore di base
        /// </summary>
        /// <param name="model"></param>
        public UCQuadroST2(DichiarazioniAnnualiVVM model)
        {
        }

        /// <summary>
        /// Costruttore di base
        /// </summary>
        public UCQuadroST2()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView l = sender as Controlli.ListView;
            // The as cast yields null when nothing is selected or the item is not a Quadrost2, so
            // such a double-click clears the current row yet still sets ModificaST.
            model.RigoST2Corrente = l.SelectedItem as Quadrost2;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (model.RigoST2Corrente == null || !model.RigoST2Corrente.DataVersamento.HasValue)
                return;
            model.CambiaDate(model.RigoST2Corrente.DataVersamento.Value, "ST2");
            model.RigoST2Corrente = null;
            model.ModificaST = false;
        }
    }
}
