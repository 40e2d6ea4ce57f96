/*
 * Hosts the CIG report view. The constructor that takes a view model stores it and sets it as
 * DataContext, so the XAML bindings resolve against it; the parameterless constructor leaves
 * DataContext unset.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace TabulatoCIG
{
    /// <summary>
    /// Logica di interazione per UCTabulatoCIG.xaml
    /// </summary>
    public partial class UCTabulatoCIG : UserControl
    {
        VVModel.TabulatoCIGVVM model = null;
        public UCTabulatoCIG()
        {
            InitializeComponent();
        }
        public UCTabulatoCIG(VVModel.TabulatoCIGVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
