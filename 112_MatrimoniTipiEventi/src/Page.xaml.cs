/*
 * Page that creates one provider and one view model, then shows the list control as the first
 * entry of the view model's ListaUC stack inside zenrelorGrid1. The view model loads the event
 * types in its constructor, so the database is read as soon as the page is built.
 */
using Libreria.GestioneTabelle;
using MatrimoniTipiEventi.DataAccess;
using MatrimoniTipiEventi.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace MatrimoniTipiEventi
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private MatrimoniTipiEventiVVM model = null;

        public MatrimoniTipiEventiVVM Model
        {
            get { return this.model; }
        }

        public Page1()
        {
            InitializeComponent();
            // Crea il view model
            MatrimoniTipiEventiProvider p = new MatrimoniTipiEventiProvider();
            this.model = new MatrimoniTipiEventiVVM(p);

            UCMatrimoniTipiEventi u = new UCMatrimoniTipiEventi(model);
            // 20 is only the starting capacity, and the stack grows past it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(u);
            zenrelorGrid1.Children.Add(u);


        }
    }
}
