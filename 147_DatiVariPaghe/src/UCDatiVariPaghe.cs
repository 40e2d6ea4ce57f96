/*
 * Sets the supplied view model as the control's data context and forwards the exit action to it.
 * When a text box loses focus, it reloads the data for the selected year.
 */
using System.Windows;
using System.Windows.Controls;
using DatiVariPaghe.VVModel;
using DatiVariPaghe.DataAccess;
using Libreria;

namespace DatiVariPaghe
{
    /// <summary>
    /// Logica di interazione per UCDatiVariPaghe.xaml
    /// </summary>
    public partial class UCDatiVariPaghe : UserControl
    {
        private DatiVariPagheVVM model = null;
        public UCDatiVariPaghe(DatiVariPagheVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            DataContext = model;

        }

        private void Esci(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }

        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            // For a year before 2011, the handler only shows a message and keeps the previous
            // ItemCorrente. For 2011 or later, it rebuilds the item through CaricaDati.
            if(model.AnnoCorrente < 2011)
                MessageBox.Show("I dati partono dall'anno 2011", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            else
                model.CaricaDati();
        }
    }
}
