/*
 * Dialog for choosing which TipiRateiStampa entries to print, bound directly to the shared
 * RapportiLavoroVVM. The confirm button closes the window only when at least one entry is
 * selected. The ShowDialog declared here then returns that outcome through the risposta flag, not
 * through the window's DialogResult.
 */
using Libreria.Attributi;
using Microsoft.Win32;
using RapportiLavoro.Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Xml.Schema;
using Unilav;
using Libreria;
using Unilav.Model;
using Unilav.DataAccess;
using RapportiLavoro.DataAccess;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WPFStampaRatei.xaml
    /// </summary>
    public partial class WPFStampaRatei : Window
    {
        RapportiLavoroVVM model;
        bool risposta = false;
        public WPFStampaRatei(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // With nothing selected the window stays open and risposta stays false, so the caller
            // never gets true for an empty selection.
            if (model.TipiRateiStampa.Count(x => x.Selezionato) == 0)
                MessageBox.Show("Selezionare almeno un tipo di rateo", InfoGlobali.TitoloMessaggio);
            else
            {
                risposta = true;
                Close();
            }
        }

        /// <summary>
        /// Hides Window.ShowDialog for callers typed as WPFStampaRatei. It blocks until the window
        /// closes, then returns risposta, so closing from the title bar reads as false.
        /// </summary>
        public bool? ShowDialog()
        {
            base.ShowDialog();
            return risposta;
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            risposta = false;
            Close();
        }
    }
}
