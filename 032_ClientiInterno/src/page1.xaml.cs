using ClientiInterno.DataAccess;
using ClientiInterno.Model;
using ClientiInterno.VVModel;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.ViewModels;
using Libreria;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace ClientiInterno
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// Shared view model for the whole module; the list control is created first, pushed onto
        /// the model's control stack and placed in zenrelorGrid1.
        /// </summary>
        ClientiInternoVVM model = null;
        public Page1()
        {
            InitializeComponent();
            ClientiInternoProvider provider = new ClientiInternoProvider();
            model = new ClientiInternoVVM(provider);
            UCClientiInterno uc = new UCClientiInterno(model);
            // The model keeps a stack of user controls; 20 is only the initial capacity, the stack
            // can grow past it.
            model.ListaUC = new Stack<UserControl>(20);
            // The list control sits at the bottom of the stack, beneath any management panels
            // opened later.
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
