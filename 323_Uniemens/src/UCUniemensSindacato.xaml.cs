/*
 * Code-behind for a Sindacato view with no event handlers. All data goes through bindings to the
 * UniemensVVM set as DataContext.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensSindacato.xaml
    /// </summary>
    public partial class UCUniemensSindacato : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensSindacato()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The parameterless constructor leaves DataContext unset, so the bindings resolve only
        /// when this one is used or DataContext is set elsewhere.
        /// </summary>
        public UCUniemensSindacato(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
