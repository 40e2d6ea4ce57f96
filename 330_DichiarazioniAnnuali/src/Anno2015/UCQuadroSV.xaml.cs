/*
 * WPF user control whose double-click handler makes the selected Quadrosv row current in the view
 * model and whose button sends that row's DataVersamento to CambiaDate with the tag "SV". It
 * reuses the ModificaST flag, setting it on selection and clearing it after the change is applied.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Libreria;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using VVModels;

namespace DichiarazioniAnnuali.Anno2015
{
    public partial class UCQuadroSV : UserControl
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

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView list = sender as Controlli.ListView;
            model.RigoSVCorrente = list.SelectedItem as Quadrosv;
            model.ModificaST = true;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Nothing happens when no row is current or its DataVersamento is null, so the cast
            // below cannot fail.
            if (model.RigoSVCorrente == null || model.RigoSVCorrente.DataVersamento == null)
                return;

            model.CambiaDate((DateTime)model.RigoSVCorrente.DataVersamento, "SV");
            model.RigoSVCorrente = null;
            model.ModificaST = false;
        }


    }
}
