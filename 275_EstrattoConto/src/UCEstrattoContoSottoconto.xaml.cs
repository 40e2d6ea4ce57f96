/*
 * A form panel sharing the page's view-model as its DataContext, registered as model.UCECSO. On
 * load it moves keyboard focus to cmbContropartitaConto, so the user can start typing the
 * counter-account at once.
 */
using System.Windows;
using System.Windows.Controls;

using EstrattoConto.VVModel;
using Libreria;

namespace EstrattoConto
{
    /// <summary>
    /// Interaction logic for UCEstrattoContoSottoconto.xaml
    /// </summary>
    public partial class UCEstrattoContoSottoconto : UserControl
    {
        #region Dichiarazioni

        EstrattoContoVVM model = null;

        #endregion

        #region Costruttori

        public UCEstrattoContoSottoconto(EstrattoContoVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
            // Stored here so the view-model can reach this panel once it has been built.
            model.UCECSO = this;
        }

        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbContropartitaConto.Focus();
        }
    }
}
