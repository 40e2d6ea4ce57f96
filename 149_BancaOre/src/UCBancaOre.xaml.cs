/*
 * Detail page for one banca ore entry. The model constructor makes the shared view model its
 * DataContext, so bindings edit the same BancaOreCorrente the list uses.
 */
using System.Windows;
using System.Windows.Controls;

namespace BancaOre
{
    /// <summary>
    /// Logica di interazione per UCBancaOre.xaml
    /// </summary>
    public partial class UCBancaOre : UserControl
    {
        VVModel.BancaOreVVM model = null;
        public UCBancaOre()
        {
            InitializeComponent();
        }
        public UCBancaOre(VVModel.BancaOreVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
