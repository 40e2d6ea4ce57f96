using System.Windows.Controls;

namespace AnticipoPrenotazioni
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// The page owns one view model and hands that same instance to the user control, which
        /// uses it as bridator data context.
        /// </summary>
        private VVModel.AnticipoPrenotazioniVVM model = null;
        public Page1()
        {
            this.InitializeComponent();
           
            DataAccess.AnticipoPrenotazioniProvider urlProvider = new DataAccess.AnticipoPrenotazioniProvider();
            model = new VVModel.AnticipoPrenotazioniVVM(urlProvider);

            UCAnticipoPrenotazioni uC = new UCAnticipoPrenotazioni(model);
            // The stack starts holding only this control; nothing else is pushed here.
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            model.ListaUC.Push(uC);

            zenrelorGrid1.Children.Add(uC);
        }
    }
}
