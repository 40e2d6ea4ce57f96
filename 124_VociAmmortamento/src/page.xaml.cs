/*
 * Builds the module's page. It creates a VociAmmortamentoProvider, wraps it in one
 * VociAmmortamentoVVM, and shows UCVociAmmortamento as the first control in zenrelorGrid1. The
 * same model instance is passed on to every user control.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;

using Libreria;
using VociAmmortamento.VVModel;

namespace VociAmmortamento
{
    /// <summary>
    /// Interaction logic for page.xaml
    /// </summary>

    public partial class Page1 : Page
    {
        private VociAmmortamentoVVM model = null;

        public Page1()
        {
            InitializeComponent();

            VociAmmortamento.DataAccess.VociAmmortamentoProvider provider = new DataAccess.VociAmmortamentoProvider();
            this.model = new VociAmmortamentoVVM(provider);

            // CARICAMENTO PRIMA USER CONTROL
            UCVociAmmortamento ucener = new UCVociAmmortamento(this.model);
            // The stack is created after the first control's constructor has run and before it is
            // pushed, so the main screen sits at the bottom; 20 is only an initial capacity, and
            // the stack grows past it.
            this.model.ListaUC = new Stack<UserControl>(20);
            this.model.ListaUC.Push(ucener);
            zenrelorGrid1.Children.Add(ucener);
        }
    }
}
