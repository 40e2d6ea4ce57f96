/*
 * Dialog that edits a new Detrazioni, preset to the current year with now as the print date. It
 * hides Window.ShowDialog with a version that returns that object. One button closes and keeps the
 * object; the other sets it to null first, so a null return means cancel.
 */
using Controlli;
using Libreria;
using RapportiLavoro.Model;
using System;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WpfStampaDetrazioni.xaml
    /// </summary>
    public partial class WpfStampaDetrazioni : Window
    {
        Detrazioni detrazione;
        public WpfStampaDetrazioni()
        {
            InitializeComponent();
            detrazione = new Detrazioni();
            detrazione.AnnoReddito=InfoGlobali.AnnoCorrente;
            detrazione.DataStampa=DateTime.Now;
            this.DataContext = detrazione;
            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            detrazione = null;
            this.Close();
        }

        /// <summary>
        /// The new keyword hides the base method rather than overriding it, so a caller holding
        /// this window as a plain Window gets the base bool? result instead of the Detrazioni.
        /// </summary>
        public new Detrazioni ShowDialog()
        {
            base.ShowDialog();
            return detrazione;
        }


    }
}
