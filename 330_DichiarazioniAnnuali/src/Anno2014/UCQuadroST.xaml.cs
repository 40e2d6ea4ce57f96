/*
 * Lets the user pick an ST row and confirm it. A double-click stores the row as
 * model.RigoSTCorrente and sets ModificaST. The button then passes that row's DataVersamento to
 * model.CambiaDate tagged "ST" and resets both. Every handler goes through model, so model has to
 * be assigned first.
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
    /// Logica di interazione per UCQuadroST.xaml
    /// </summary>
    public partial class UCQuadroST : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus { get { return tofocus; } }

        public UCQuadroST(DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroST()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView item = (sender as Controlli.ListView);
            model.RigoSTCorrente = (item).SelectedItem as Quadrost;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // With no current row or no date, the click does nothing, and ModificaST keeps its
            // value.
            if (model.RigoSTCorrente == null || model.RigoSTCorrente.DataVersamento == null)
                return;
            model.CambiaDate((DateTime)model.RigoSTCorrente.DataVersamento, "ST");
            model.RigoSTCorrente = null;
            model.ModificaST = false;
        }
    }
}
