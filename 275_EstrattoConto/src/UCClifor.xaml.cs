/*
 * A form panel that shares the page's EstrattoContoVVM as its DataContext. It stores itself in
 * model.UCECCF so the view-model can reach it. When loaded, it puts keyboard focus on
 * cmbContropartitaClifor.
 */
using System.Windows;
using System.Windows.Controls;

using EstrattoConto.VVModel;
using Libreria;

namespace EstrattoConto
{
    /// <summary>
    /// Interaction logic for UCEstrattoContoClifor.xaml
    /// </summary>
    public partial class UCEstrattoContoClifor : UserControl
    {
        #region Dichiarazioni

        EstrattoContoVVM model = null;

        #endregion

        #region Costruttori

        public UCEstrattoContoClifor(EstrattoContoVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
            // The model reference is set only once this constructor has run.
            model.UCECCF = this;
        }

        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cmbContropartitaClifor.Focus();
        }
    }
}
