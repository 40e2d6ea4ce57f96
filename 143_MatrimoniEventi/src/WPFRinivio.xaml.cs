/*
 * Asks a yes/no question over the bound MatrimoniEventiVVM. Button_Click stores true,
 * Button_Click_1 stores false, and the new ShowDialog returns that answer after the window closes.
 */
using MatrimoniEventi.VVModel;
using System;
using System.Windows;

namespace MatrimoniEventi
{

    /// <summary>
    /// Logica di interazione per WPFRinivio.xaml
    /// </summary>
    public partial class WpfRinivio : Window
    {
        /// <summary>
        /// Defaults to false, so closing the window any other way counts as no.
        /// </summary>
        private Boolean risposta;
        private MatrimoniEventiVVM model;
        public WpfRinivio(MatrimoniEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        public new bool ShowDialog()
        {
            base.ShowDialog();
            return risposta;
        }        
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            risposta = false;
            this.Close();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            risposta = true;
            this.Close();
        }
    }
}
