using System.Collections.Generic;
using System.Windows.Controls;
using RaggruppamentoArticoli.DataAccess;
using RaggruppamentoArticoli.VVModel;

namespace RaggruppamentoArticoli
    {
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
        {
        // dichiaro viewmodel
        RaggruppamentoArticoliVVM model = null;

        // dichiaro costruttore di classe
        public Page1()
            {
            // inizializza componente chiama xaml specificato
            InitializeComponent();

            // creo provider dati e viewmodel
            RaggruppamentoArticoliProvider provider = new RaggruppamentoArticoliProvider();
            // The view model is built before any control because each control's constructor
            // registers itself on it and sets it as bridator data context.
            model = new RaggruppamentoArticoliVVM(provider);

            // creo controllo lista e lo aggiungo alla pila dei controlli
            UCRaggruppamentoArticoli uc = new UCRaggruppamentoArticoli(model);
            // The stack holds the open controls in order, with the list at the bottom; capacity 20
            // is only an initial size, not a limit.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            // Only the list control is placed in the grid here; other screens are pushed on the
            // same stack.
            zenrelorGrid1.Children.Add(uc);
            } // Fine costruttore
        } // Fine classe
    } // Fine namespace
