/*
 * Same flow as the ST control but for SV rows: a double-click makes the picked Quadrosv the
 * model's current SV row, and the button passes its payment date to CambiaDate tagged "SV". It
 * also drives the shared ModificaST flag, and the model property must be assigned before any
 * handler runs.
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
    /// Interaction logic for UCQuadroSV.xaml
    /// </summary>
    public partial class UCQuadroSV : System.Windows.Controls.UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }
        public Controlli.TextBox ToFocus
        {
            get
            {
                return tofocus;
            }
        }
        public UCQuadroSV(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroSV()
        {
            InitializeComponent();
        }

        /// <summary>
        /// If the selected item is not a Quadrosv, the current SV row becomes null, yet ModificaST
        /// is still set to true.
        /// </summary>
        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView o = sender as Controlli.ListView;
            this.model.RigoSVCorrente = o.SelectedItem as Quadrosv;
            model.ModificaST = true;
        }
        /// <summary>
        /// Nothing happens without a current row or date; otherwise the row and ModificaST are
        /// cleared only after CambiaDate runs.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (this.model.RigoSVCorrente == null)
                return;
            if (this.model.RigoSVCorrente.DataVersamento == null)
                return;
            model.CambiaDate((DateTime)this.model.RigoSVCorrente.DataVersamento, "SV");
            this.model.RigoSVCorrente = null;
            model.ModificaST = false;
        }
    }
}
