/*
 * Numeric keypad that works on the view model it shares with the caller. Loading the control
 * resets the model's values. Each key press forwards the button's Tag to the model's keypad
 * handler, but only while some field is set as the keypad target.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Controlli;

namespace Venditabanco
{
    /// <summary>
    /// Logica di interazione per UCVenditabancoTastieraNumerica.xaml
    /// </summary>
    public partial class UCVenditabancoTastieraNumerica : UserControl
    {
        private VVModel.VenditabancoVVM model = null;
        public UCVenditabancoTastieraNumerica(VVModel.VenditabancoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AzzeraValori();
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // An empty CampoTastiera means no field is selected, so the press is dropped before
            // sender is cast or its Tag read.
            if (String.IsNullOrEmpty(model.CampoTastiera)) return;
            Controlli.Button btn = (Controlli.Button)sender;
            string codice = (btn.Tag).ToString();
            model.GestisciTastiera(codice);
        }
    }
}
