/*
 * Same flow as the ST control but for ST2 rows: a double-click makes the picked Quadrost2 the
 * model's current ST2 row, and the button passes its payment date to CambiaDate tagged "ST2". It
 * sets the same ModificaST flag as the ST control, and the model property must be assigned before
 * any handler runs.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using DichiarazioniAnnuali.VVModel;
using Controlli;
using DichiarazioniAnnuali.Model;

namespace DichiarazioniAnnuali.Anno2013
{
    /// <summary>
    /// Interaction logic for UCQuadroST2.xaml
    /// </summary>
    public partial class UCQuadroST2 : System.Windows.Controls.UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus
        {
            get
            {
                return tofocus;
            }
        }

        public UCQuadroST2(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroST2()
        {
            InitializeComponent();
        }
        /// <summary>
        /// If the selected item is not a Quadrost2, the current ST2 row becomes null, yet
        /// ModificaST is still set to true.
        /// </summary>
        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView o = sender as Controlli.ListView;
            this.model.RigoST2Corrente = o.SelectedItem as Quadrost2;
            model.ModificaST = true;

        }

        /// <summary>
        /// Returns early when there is no current row or no date; otherwise the row and ModificaST
        /// are cleared only after CambiaDate runs.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (this.model.RigoST2Corrente == null)
                return;
            if (this.model.RigoST2Corrente.DataVersamento == null)
                return;
            model.CambiaDate((DateTime)this.model.RigoST2Corrente.DataVersamento, "ST2");
            this.model.RigoST2Corrente = null;
            model.ModificaST = false;
        }
    }
}
