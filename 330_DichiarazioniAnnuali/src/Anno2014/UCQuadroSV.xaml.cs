/*
 * Handles SV rows the same way. A double-click stores the selected Quadrosv as
 * model.RigoSVCorrente and raises ModificaST. The button passes its DataVersamento to
 * model.CambiaDate tagged "SV" before clearing both. It sets and clears the same ModificaST flag
 * that the ST handlers use.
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
    /// Logica di interazione per UCQuadroSV.xaml
    /// </summary>
    public partial class UCQuadroSV : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus { get { return tofocus; } }

        public UCQuadroSV(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroSV()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView item = (sender as Controlli.ListView);
            model.RigoSVCorrente = (item).SelectedItem as Quadrosv;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // The cast to DateTime runs only after DataVersamento is known to be non-null.
            if (model.RigoSVCorrente == null || model.RigoSVCorrente.DataVersamento == null) return;
            model.CambiaDate((DateTime)model.RigoSVCorrente.DataVersamento, "SV");
            model.RigoSVCorrente = null;
            model.ModificaST = false;
        }

    }
}
