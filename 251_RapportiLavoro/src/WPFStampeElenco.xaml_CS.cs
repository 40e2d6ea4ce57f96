/*
 * Confirm/cancel dialog over the shared RapportiLavoroVVM; the window's bindings change the model
 * directly. Each button sets risposta and closes, and the ShowDialog declared here returns that
 * flag after the modal loop ends.
 */
using Libreria.Attributi;
using Microsoft.Win32;
using RapportiLavoro.Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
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
    /// Logica di interazione per WPFStampeElenco.xaml
    /// </summary>
    public partial class WPFStampeElenco : Window
    {
        RapportiLavoroVVM model;
        bool? risposta = false;
        public WPFStampeElenco(RapportiLavoroVVM model)
        {
            InitializeComponent();
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// Hides the base method for callers typed as WPFStampeElenco. It returns risposta, which
        /// stays false if the window is closed any way other than the confirm button.
        /// </summary>
        public bool? ShowDialog()
        {
            base.ShowDialog();
            return risposta;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            risposta = true;
            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            risposta = false;
            Close();
        }
    }
}
