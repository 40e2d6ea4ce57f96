/*
 * A panel bound to the shared view-model whose only action is its exit button, which calls
 * ChiudiPaginaMovimenti. Unlike the list controls, it does not store itself on the model.
 */
using System.Windows;
using System.Windows.Controls;

using EstrattoConto.VVModel;

namespace EstrattoConto
{
    public partial class UCEstrattoContoMovimentiMagazzino : UserControl
    {
        #region Dichiarazioni

        EstrattoContoVVM model = null;

        #endregion

        #region Costruttori

        /// <summary>
        /// This constructor skips InitializeComponent and leaves model null. Only the other
        /// constructor loads the XAML and sets DataContext.
        /// </summary>
        public UCEstrattoContoMovimentiMagazzino() { }

        public UCEstrattoContoMovimentiMagazzino(EstrattoContoVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = this.model;
        }

        #endregion

        #region Metodi

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closing is left to the view-model, which owns the page.
            model.ChiudiPaginaMovimenti();
        }

        #endregion
    }
}
