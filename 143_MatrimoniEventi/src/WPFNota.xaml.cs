/*
 * Asks a three-way question over the bound MatrimoniEventiVVM. Each button stores false, true or
 * null in esito and closes the window, and ShowDialog returns that value.
 */
using System.Windows;
using MatrimoniEventi.VVModel;

namespace MatrimoniEventi
{

    /// <summary>
    /// Logica di interazione per WPFNota.xaml
    /// </summary>
    public partial class WPFNota : Window
    {
        private MatrimoniEventiVVM model;
        /// <summary>
        /// Starts as null, so closing the window without a button gives the same result as
        /// Button_Click_2.
        /// </summary>
        private bool? esito;
        public WPFNota(MatrimoniEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Hides Window.ShowDialog with new, so this version runs only when called through a
        /// WPFNota reference.
        /// </summary>
        public new bool? ShowDialog()
        {
            base.ShowDialog();
            return esito;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            esito = false;
            this.Close();
        }
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            esito = true;
            this.Close();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            esito = null;
            this.Close();
        }
    }
}
