/*
 * Lets the user double-click a row in the list to make it the current ST row, then apply that
 * row's payment date with a button through the view-model's CambiaDate, tagged "ST". The current
 * row and the ModificaST flag both live on the shared model, so the model property must be
 * assigned before either handler runs.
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
    /// Interaction logic for UCQuadroST.xaml
    /// </summary>
    public partial class UCQuadroST : System.Windows.Controls.UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }
        public Controlli.TextBox ToFocus
        {
            get
            {
                return tofocus;
            }
        }
        public UCQuadroST(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroST()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Sender must be a Controlli.ListView; if its selected item is not a Quadrost, the current
        /// row becomes null while ModificaST is still set to true.
        /// </summary>
        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView o = sender as Controlli.ListView;
            this.model.RigoSTCorrente = o.SelectedItem as Quadrost;
            model.ModificaST = true;
        }
        /// <summary>
        /// Does nothing without a current row or its date; otherwise, after CambiaDate, clearing
        /// the row and ModificaST ends the edit begun by the double-click.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (this.model.RigoSTCorrente == null)
                return;
            if (this.model.RigoSTCorrente.DataVersamento == null)
                return;
            model.CambiaDate((DateTime)this.model.RigoSTCorrente.DataVersamento, "ST");
            this.model.RigoSTCorrente = null;
            model.ModificaST = false;
        }
    }
}
