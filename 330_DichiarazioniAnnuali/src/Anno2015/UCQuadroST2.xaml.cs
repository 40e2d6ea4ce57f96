/*
 * WPF user control that lets the user choose a Quadrost2 row by double-click and then apply that
 * row's DataVersamento through the view model's CambiaDate with the tag "ST2". Selection sets the
 * shared ModificaST flag, and applying clears both the current row and the flag.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using VVModels;

namespace DichiarazioniAnnuali.Anno2015
{
    public partial class UCQuadroST2 : UserControl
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

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView list = sender as Controlli.ListView;
            // If the selected item is not a Quadrost2, the as-cast yields null and RigoST2Corrente
            // is cleared.
            model.RigoST2Corrente = list.SelectedItem as Quadrost2;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (model.RigoST2Corrente == null || model.RigoST2Corrente.DataVersamento == null)
                return;

            model.CambiaDate((DateTime)model.RigoST2Corrente.DataVersamento, "ST2");
            model.RigoST2Corrente = null;
            model.ModificaST = false;
        }



    }
}
