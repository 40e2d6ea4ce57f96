/*
 * A dialog for editing DatiRT through the shared view model. The constructor shows rtPdf only when
 * Varie.controlloattivazionemodulo(81, today) is true. It also locks chkPdf when CassaCorrente.Id
 * is nonzero. Checking the box can fill the email address from the intestatario's anagrafica.
 */
using CassaHotel.VVModel;
using GestioneAnagrafica.DataAccess;
using Libreria;
using System;
using System.Windows;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per WPFCassaHotelDatiRT.xaml
    /// </summary>
    public partial class WPFCassaHotelDatiRT : Window
    {
        private CassaHotelVVM model = null;

        public WPFCassaHotelDatiRT()
        {
            InitializeComponent();
        }
        public WPFCassaHotelDatiRT(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;

            // Hidden keeps the layout space that Collapsed would give up.
            rtPdf.Visibility = Visibility.Hidden;
            if (Varie.controlloattivazionemodulo(81, DateTime.Today) == true)
            {
                rtPdf.Visibility = Visibility.Visible;
                if (model.CassaCorrente.Id != 0)
                {
                    // non è nuovo
                    chkPdf.IsEnabled = false;
                }
            }
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            txtCodice.Focus();
        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            // controllo se c'è l'anagrafica
            if (model.DatiRT.swStampaPdf == true && string.IsNullOrEmpty(model.DatiRT.IndirizzoEmail) && !FunzioniNumeriche.IsNullOrZero(model.CassaCorrente.IdAnagraficaIntestatario))
            {
                // The lookup runs only when swStampaPdf is true, the email is empty and an
                // intestatario id is set, so an address already entered is never overwritten.
                var anag = GestioneAnagraficaProvider.GetAnagraficaStampa(model.CassaCorrente.IdAnagraficaIntestatario.Value);
                model.DatiRT.IndirizzoEmail = anag.IndirizzoEmail;
            }
        }
    }
}
