/*
 * A user control whose constructor loads its XAML and then binds the control to itself.
 */
using Controlli;
using GestoreStampe.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace GestoreStampe
{
    /// <summary>
    /// Logica di interazione per UCGestioneDocumentiWebBroser.xaml
    /// </summary>
    public partial class UCGestioneDocumentiWebBroser : UserControl
    {
        #region Constructors

        public UCGestioneDocumentiWebBroser()
        {
            this.InitializeComponent();
            // Binding expressions in the XAML with no explicit source resolve against this
            // control's own properties.
            this.DataContext = this;
        }

        #endregion
    }
}
