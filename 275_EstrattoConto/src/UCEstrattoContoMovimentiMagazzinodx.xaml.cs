/*
 * A display-only panel that takes the shared view-model as its DataContext. It has no handlers and
 * does not register itself on the model.
 */
using System.Windows.Controls;

using EstrattoConto.VVModel;

namespace EstrattoConto
{
    /// <summary>
    /// Interaction logic for UCEstrattoContoMovimentiMagazzinodx.xaml
    /// </summary>
    public partial class UCEstrattoContoMovimentiMagazzinodx : UserControl
    {
        #region Dichiarazioni

        EstrattoContoVVM model = null;

        #endregion

        #region Costruttori

        /// <summary>
        /// The parameterless constructor neither loads the XAML nor sets model or DataContext.
        /// </summary>
        public UCEstrattoContoMovimentiMagazzinodx() { }

        public UCEstrattoContoMovimentiMagazzinodx(EstrattoContoVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = this.model;
        }

        #endregion
    }
}
