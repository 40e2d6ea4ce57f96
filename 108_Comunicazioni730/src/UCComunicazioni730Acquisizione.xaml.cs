/*
 * Acquisition screen on the shared view-model: creating it sets DataRicezione, and its two buttons
 * hand exit and acquisition to the model.
 */
using System;
using System.Windows;
using System.Windows.Controls;

namespace Comunicazioni730
{
    public partial class UCComunicazioni730Acquisizione : UserControl
    {
        Comunicazioni730.VVModel.Comunicazioni730VVM model = null;

        public UCComunicazioni730Acquisizione()
        {}

        public UCComunicazioni730Acquisizione(Comunicazioni730.VVModel.Comunicazioni730VVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Runs on each construction, so every new acquisition screen resets the date to today,
            // at midnight with no time part.
            this.model.DataRicezione = DateTime.Today;
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageComunicazioni();
        }

        private void Acquisisci_Click( object sender, RoutedEventArgs e )
       {
          model.EseguiAcquisizione(); 
       }
    }
}
