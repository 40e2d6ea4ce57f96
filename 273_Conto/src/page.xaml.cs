/*
 * Creates one ContoVVM over a new ContoProvider and exposes it through Model. The first UCConto
 * shares that model, becomes the first entry of the model's ListaUC stack and is shown in
 * zenrelorGrid1.
 */
using Conto.DataAccess;
using Conto.Model;
using Conto.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace Conto
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        public ContoVVM Model
        {
            get { return model; }
        }

        private ContoVVM model = null;

        public Page1()
        {
            InitializeComponent();

            ContoProvider prov = new ContoProvider();
            model = new ContoVVM(prov);
            UCConto uc = new UCConto(model);
            // The stack starts with room for 20 controls and grows if more are pushed.
            model.ListaUC = new Stack<UserControl>(20);
            
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
