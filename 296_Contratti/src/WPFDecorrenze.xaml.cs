/*
 * Dialog for choosing an effective date, bound to ContrattiVVM, that tells the caller its result
 * through model.DataDecorrenzaCorrente. One button clears that value before closing, and the other
 * closes and leaves it as set.
 */
using System.Windows;
using System.Windows.Controls;
using Contratti.VVModel;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per WPFDecorrenze.xaml
    /// </summary>
    public partial class WPFDecorrenze : Window
    {
        private ContrattiVVM model;
        public WPFDecorrenze(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Setting the value to null lets the caller tell this way of closing apart from a
            // confirmed choice.
            model.DataDecorrenzaCorrente = null;
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
