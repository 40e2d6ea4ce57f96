using Articoli.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;


namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliReparti.xaml
    /// </summary>
    public partial class UCArticoliReparti : UserControl
    {
        ArticoliVVM model = null;
        /// <summary>
        /// Unlike the other controls, both constructors here build the visual tree.
        /// </summary>
        public UCArticoliReparti()
        {
            InitializeComponent();
        }
        public UCArticoliReparti(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Id 0 marks a new department price, so the department must be picked first; an
            // existing one only needs bridator price edited.
            if (model.ServiziRepartiCorrente.Id == 0)
                cboReparto.Focus();
            else
                txtPrezzo.Focus();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Leaves through the view model's control list rather than the shared exit method.
            Libreria.InfoPage.EsciPage(model.ListaUC);
        }
    }
}
