/*
 * Payment window for charges bound to AddebitiVVM. On load it fills the model with defaults for
 * section, till number and payment type. OK validates these, asks for confirmation in one non-cash
 * case, then closes and calls IncassaAddebiti with the print flag received at construction. The
 * PDF and e-mail controls are shown only when the module check passes.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Addebiti.VVModel;
using Libreria;
using Addebiti.Model;

using System.Windows;
using System.Windows.Controls;



namespace Addebiti
    {
    /// <summary>
    /// Interaction logic for WPFAddebitiIncasso.xaml
    /// </summary>
    public partial class WPFAddebitiIncasso : Window
        {
        private AddebitiVVM model = null;

        /// <summary>
        /// Passed through unchanged to IncassaAddebiti.
        /// </summary>
        private bool swstampafinestra= false;

        public WPFAddebitiIncasso()
            {
            InitializeComponent();
            }

        public WPFAddebitiIncasso(AddebitiVVM model, bool swstampafinestra)
            {
            InitializeComponent();
            this.model = model;
            this.swstampafinestra = swstampafinestra;
            this.DataContext = model;

            cbkPdf.Visibility = System.Windows.Visibility.Collapsed;
            lblEmail.Visibility = System.Windows.Visibility.Collapsed;
            txtEmail.Visibility = System.Windows.Visibility.Collapsed;

            // The controls start collapsed and are shown only if the module check passes for
            // today's date.
            if (Varie.controlloattivazionemodulo(81, DateTime.Today) == true)
            {
                cbkPdf.Visibility = System.Windows.Visibility.Visible;
                lblEmail.Visibility = System.Windows.Visibility.Visible;
                txtEmail.Visibility = System.Windows.Visibility.Visible;
            }

            }

        private void btnOk_Click(object sender, RoutedEventArgs e)
            {
            if (this.model.Sezionale == 0)
                {
                MessageBox.Show("ATTENZIONE! Sezionale non corretto.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);

                return;
            }

            if (this.model.NumeroCassa == 0)
                {
                MessageBox.Show("ATTENZIONE! numero cassa non corretto.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
                }

            // A non-cash payment type with Sezionale 9 needs an explicit Yes, and No is the
            // dialog's default button.
            if (!model.TipoIncasso.swContanti.GetValueOrDefault() && model.Sezionale == 9)
                {
                if (MessageBox.Show("Pagamento diverso da contanti! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;
                }
            // The window closes before the payment is processed.
            this.Close();
            model.IncassaAddebiti(swstampafinestra);
            }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
            {
            this.Close();
            }

        private void Window_Loaded(object sender, RoutedEventArgs e)
            {

            model.Sezionale = 1;
            // When no global till number is set, the till number falls back to 1.
            model.NumeroCassa = InfoGlobali.NumeroCassa == null ? (byte)1 : InfoGlobali.NumeroCassa.Value;
            // Prefers the first cash payment type. If none is cash it takes the first in the list,
            // and with an empty list TipoIncasso stays null.
            model.TipoIncasso = model.ListaTipiIncasso.FirstOrDefault(x=>x.swContanti.GetValueOrDefault());
            if (model.TipoIncasso == null && model.ListaTipiIncasso.Count() != 0)
                model.TipoIncasso = model.ListaTipiIncasso.First();

            }

 
        }
    }
