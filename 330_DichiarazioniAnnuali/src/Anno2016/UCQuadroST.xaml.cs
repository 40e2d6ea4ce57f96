/*
 * User control for the ST rows. Double-clicking a list item makes it the model's current ST row
 * and turns on edit mode. The button then passes that row's payment date to model.CambiaDate with
 * code "ST" and clears both. The caller must set model before either handler runs.
 */
using DichiarazioniAnnuali.Model;
using Main;
using System;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCQuadroST.xaml
    /// </summary>
    public partial class UCQuadroST : UserControl
    {
        public DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus
        {
            get { return tofocus; }
        }
        public UCQuadroST(DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiVVM model)
        {
        }
        public UCQuadroST()
        {
            InitializeComponent();
        }

        private void ListView_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Controlli.ListView l = sender as Controlli.ListView;
            // If nothing is selected or the item is not a Quadrost, the cast yields null, which
            // the button handler treats as nothing to apply.
            model.RigoSTCorrente = l.SelectedItem as Model.Quadrost;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // DataVersamento is nullable, so this check keeps the DateTime cast below from
            // throwing.
            if (model.RigoSTCorrente == null || model.RigoSTCorrente.DataVersamento== null) return;
            model.CambiaDate((DateTime)model.RigoSTCorrente.DataVersamento,"ST");
            model.RigoSTCorrente = null;
            model.ModificaST = false;
        }
    }
}
