/*
 * A section of the company editor that uses the shared AziendeVVM as its DataContext. On load it
 * sends its height to the model and focuses cboNaturaGiuridica, and the Ruoli button calls
 * RuoliStudio on the model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Aziende.VVModel;
using Controlli;
using Libreria;

namespace Aziende
{
    public partial class UCAziendeDatiGenerali : UserControl
    {
        #region Variabili

        AziendeVVM model;

        #endregion

        #region Costruttori e load

        /// <summary>
        /// This constructor leaves model null, but Loaded and Ruoli_Click both dereference model,
        /// so those handlers need the constructor that takes a model.
        /// </summary>
        public UCAziendeDatiGenerali()
        {
            InitializeComponent();
        }

        public UCAziendeDatiGenerali(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Each section reports bridator own Height to the shared model when it loads.
            model.AltezzaPannello = Height;
            cboNaturaGiuridica.Focus();
        }

        private void Ruoli_Click(object sender, RoutedEventArgs e)
        {
            // An AziendaCorrente Id of 0 makes the click do nothing, so RuoliStudio runs only for
            // a record with a nonzero Id.
            if (model.AziendaCorrente.Id == 0) return;
            model.RuoliStudio();
        }

        #endregion
    }
}
