using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Prenotazioni.DataAccess;
using Prenotazioni.VVModel;

namespace Prenotazioni
{
    public partial class Page1 : Page
    {
        private PrenotazioniVVM model = null;
        public PrenotazioniVVM Model { get { return model; } }

        /// <summary>
        /// Builds the data provider and view model, and seeds the control stack with the booking
        /// list as bridator first entry.
        /// </summary>
        public Page1()
        {
            InitializeComponent();
            PrenotazioniProvider dataProvider = new PrenotazioniProvider();
            model = new PrenotazioniVVM(dataProvider);

            UCPrenotazioni uc = new UCPrenotazioni(model);
            // The stack holds the controls currently open over this page; the booking list is
            // pushed first so it stays at the bottom.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }

    }
}
