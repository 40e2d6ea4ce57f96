using CodiceFiscale.VVModel;
using System.Windows.Controls;
using System.Windows;
using CodiceFiscale.DataAccess;
using System.Collections.Generic;

namespace CodiceFiscale
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// The page and the control it hosts share this one instance, so both see the same fields
        /// and the same back stack.
        /// </summary>
        private CodiceFiscaleVVM model = null;
        public Page1()
        {
            InitializeComponent();

            // Parte generica di gestione modello
            CodiceFiscaleProvider prov = new CodiceFiscaleProvider();
            model = new CodiceFiscaleVVM(prov);

            // Inizializzo il costruttore specifico con parametro il modello, 
            // opzionale se presente
            UCCodiceFiscale oggetto = new UCCodiceFiscale(model);

            // Gestione del tasto indietro
            model.ListaUC = new Stack<UserControl>(20);
            // The first control pushed is the bottom of the back stack; it must be pushed before
            // navigation adds more.
            model.ListaUC.Push(oggetto);

            // Added after the stack is set, so the control shown is the one on top of it.
            zenrelorGrid1.Children.Add(oggetto);

        }
    }
}
