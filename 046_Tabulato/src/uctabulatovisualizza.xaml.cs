/*
 * Hosts the tabulation view. The constructor that takes a TabulatoVVM stores it and makes it the
 * DataContext, so bindings resolve against it; the parameterless one leaves DataContext unset.
 */
using System.Windows.Controls;
using Tabulato.VVModel;

namespace Tabulato
{
    /// <summary>
    /// Logica di interazione per UCTabulatoVisualizza.xaml
    /// </summary>
    public partial class UCTabulatoVisualizza : UserControl
    {
        private TabulatoVVM model = null;
        public UCTabulatoVisualizza()
        {
            InitializeComponent();
        }

        public UCTabulatoVisualizza(TabulatoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
