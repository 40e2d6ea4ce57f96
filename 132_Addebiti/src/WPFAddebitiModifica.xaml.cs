/*
 * Dialog that collects a reason in Motivo, with itself as DataContext and focus placed in
 * txtMotivo on load.
 */
using Addebiti.VVModel;
using Addebiti.Model;

using System.Windows;
using System.Windows.Controls;



namespace Addebiti
    {
    /// <summary>
    /// Interaction logic for WPFAddebitiModifica.xaml
    /// </summary>
    public partial class WPFAddebitiModifica : Window
        {

        public string Motivo { get; set; }

        public WPFAddebitiModifica()
            {
            InitializeComponent();
            this.DataContext = this;
            }

       
        /// <summary>
        /// OK and Annulla both only close the window; neither sets DialogResult or clears Motivo.
        /// </summary>
        private void btnOk_Click(object sender, RoutedEventArgs e)
            {
            this.Close();
            }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
            {

            this.Close();
            }

        private void Window_Loaded(object sender, RoutedEventArgs e)
            {
            
            txtMotivo.Focus();
            }
        }
    }
