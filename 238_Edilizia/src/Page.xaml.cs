using System.Collections.Generic;
using System.Windows.Controls;
using Edilizia.VVModel;

namespace Edilizia
{
    public partial class Page1 : Page
    {
        // Il modello di base dei dati
        private EdiliziaVVM model = null;
        /// <summary>
        /// Builds the data provider and the shared view model; every control and dialog in this
        /// module receives this same model instance.
        /// </summary>
        public Page1()
        {
            InitializeComponent();

            Edilizia.DataAccess.EdiliziaProvider EdiliziaProv = new Edilizia.DataAccess.EdiliziaProvider();
            model = new EdiliziaVVM(EdiliziaProv);

            UCEdiliziaGestione UCGestione = new UCEdiliziaGestione(model);

            // Creo la pila dove memorizzo i controlli visualizzati nel frame principale
            model.ListaUC = new Stack<UserControl>(20);
            // The stack's first element is the management list, which is what is shown when
            // navigation starts.
            model.ListaUC.Push(UCGestione);

            zenrelorGrid1.Children.Add(UCGestione);
        }
    }
}
