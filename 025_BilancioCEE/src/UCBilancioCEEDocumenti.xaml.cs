/*
 * Code-behind for the documents view. It binds to the shared BilancioCEEVVM and registers itself
 * on it as UCBLDO. When CambiaSelezione is raised, it reads the font family of the current
 * selection in txtDocumento.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Media;

namespace BilancioCEE
{
    /// <summary>
    /// Logica di interazione per UCBilancioCEEDocumenti.xaml
    /// </summary>
    public partial class UCBilancioCEEDocumenti : UserControl
    {
        #region definizione Variabili

        VVModel.BilancioCEEVVM model = null;

        /// <summary>
        /// Starts at (-1000, -1000), well outside any visible area.
        /// </summary>
        public Point posizionemouse = new Point(-1000, -1000);
        public UCBilancioCEEDocumenti()
        {
        }
        public UCBilancioCEEDocumenti(VVModel.BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCBLDO = this;
        }
        #endregion
        #region Classe Scrittura
        private void CambiaSelezione(object sender, RoutedEventArgs e)
        {
            // GetPropertyValue returns DependencyProperty.UnsetValue when the selection mixes
            // fonts, so the as cast yields null.
            TextRange textRange = new TextRange(
               txtDocumento.Selection.Start,
               txtDocumento.Selection.End);
            var fontFamily = textRange.GetPropertyValue(FlowDocument.FontFamilyProperty) as FontFamily;
        }


        #endregion
    }
}
