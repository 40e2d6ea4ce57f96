/*
 * Builds the page's data chain: a ControlliTelematiciProvider feeds a new ControlliTelematiciVVM,
 * exposed as Model, and a UCControlliTelematici view over that same model is added to
 * zenrelorGrid1 after the XAML is loaded.
 */
using ControlliTelematici.DataAccess;
using ControlliTelematici.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace ControlliTelematici
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {

        public ControlliTelematiciVVM Model { get; }

        public Page1()
        {
            InitializeComponent();
            var provider = new ControlliTelematiciProvider();
            Model = new ControlliTelematiciVVM(provider);
            UCControlliTelematici view = new UCControlliTelematici(Model);
            zenrelorGrid1.Children.Add(view);

        }

    }
}
