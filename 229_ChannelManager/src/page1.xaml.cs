/*
 * Host page that builds the provider and the view-model, fills the button panel and shows the
 * first channel-manager screen in the grid.
 */
using ChannelManager.DataAccess;
using ChannelManager.Model;
using ChannelManager.VVModel;
using Controlli;
using System.Collections.Generic;
using System.Windows.Controls;
using Application = System.Windows.Application;
using Button = Controlli.Button;
using ComboBox = Controlli.ComboBox;
using Page = System.Windows.Controls.Page;
using UserControl = System.Windows.Controls.UserControl;

namespace ChannelManager
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        ChannelManagerVVM model = null;
        public Page1()
        {
            InitializeComponent();

            ChannelManagerProvider provider = new ChannelManagerProvider();
            model = new ChannelManagerVVM(provider);
            model.Pannello = StackBottoni;
            // BottoneAttivo is set through model.Pannello, so Pannello must be assigned first.
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Compilazione";

            UCChannelManager uc = new UCChannelManager(model);
            // 20 is only the initial capacity; the root screen pushed here sits at the bottom of
            // the stack.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            zenrelorGrid1.Children.Add(uc);
        }
    }
}
