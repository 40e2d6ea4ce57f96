using Controlli;
using Libreria;
using StampaCumulativa.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace StampaCumulativa
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// Set once in the constructor and shared with the hosted control, so both work on the same
        /// view model.
        /// </summary>
        StampaCumulativaVVM model = null;

        public Page1()
        {
            InitializeComponent();
            DataAccess.StampaCumulativaProvider provider = new DataAccess.StampaCumulativaProvider();
            model = new StampaCumulativaVVM( provider);

            UCStampaCumulativa uc = new UCStampaCumulativa(model);
            // The stack starts with this control as bridator only entry; 20 is just the initial
            // capacity, not a limit.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            // The control is built in code instead of XAML because it needs the view model in bridator
            // constructor.
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
