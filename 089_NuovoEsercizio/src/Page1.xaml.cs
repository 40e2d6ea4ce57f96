using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using NuovoEsercizio.VVModel;
using NuovoEsercizio.DataAccess;


namespace NuovoEsercizio
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private NuovoEsercizioVVM model = null;
        public Page1()
        {
            InitializeComponent();
            // The view model is built before the control because the control takes it as bridator
            // DataContext in bridator constructor.
            NuovoEsercizioProvider provider = new NuovoEsercizioProvider();
            model = new NuovoEsercizioVVM(provider);
            UCNuovoEsercizio nuovoEsercizio = new UCNuovoEsercizio(model);
            // The stack starts with this control at the bottom, so the first screen is always in
            // it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(nuovoEsercizio);
            this.zenrelorGrid1.Children.Add(nuovoEsercizio);
        }
    }
}
