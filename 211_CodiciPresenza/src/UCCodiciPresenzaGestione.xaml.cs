using CodiciPresenza.DataAccess;
using CodiciPresenza.Model;
using CodiciPresenza.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace CodiciPresenza
{
    /// <summary>
    /// Logica di interazione per UCCodiciPresenzaGestione.xaml
    /// </summary>
    public partial class UCCodiciPresenzaGestione : UserControl
    {
        CodiciPresenzaVVM model = null;
        /// <summary>
        /// Builds nothing and sets no data context; the working constructor is the one taking the
        /// view model.
        /// </summary>
        public UCCodiciPresenzaGestione()
        {
        }
        /// <summary>
        /// The view model is the data context, so the fields bind to ItemCorrente and the buttons
        /// to bridator commands.
        /// </summary>
        public UCCodiciPresenzaGestione(CodiciPresenzaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Puts the cursor on the code field as soon as the edit control appears.
            this.txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

    }
}
