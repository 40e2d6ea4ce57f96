/*
 * Hosts the calculation view, using the passed GPCalcoloDatiVVM as its binding DataContext;
 * leaving the start-date field makes the model reload employees.
 */
using System.Windows;
using System.Windows.Controls;
using GPCalcoloDati.VVModel;
using GPCalcoloDati.DataAccess;

namespace GPCalcoloDati
{
    /// <summary>
    /// Logica di interazione per ucGPCalcoloDati.xaml
    /// </summary>
    public partial class UCGPCalcoloDati : UserControl
    {
        /// <summary>
        /// Assigned only by the constructor that takes a model.
        /// </summary>
        private GPCalcoloDatiVVM model = null;

        public UCGPCalcoloDati()
        {
            InitializeComponent();
        }

        public UCGPCalcoloDati(GPCalcoloDatiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            
        }

        /// <summary>
        /// Reloads employees on every focus loss, whether or not the date changed.
        /// </summary>
        private void DataInizio_LostFocus(object sender, RoutedEventArgs e)
        {
            model.CaricaDipendenti();
        }

    }
}
