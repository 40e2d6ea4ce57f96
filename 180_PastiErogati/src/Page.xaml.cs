/*
 * Builds the data provider and the shared view-model, then checks that structures and meal types
 * exist. If either list is empty, it shows a message for each and closes the page. Otherwise it
 * places the list control as the first, base entry of the control stack.
 */
using PastiErogati.VVModel;

namespace PastiErogati
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        // riferimento al VVmodel (UCPastiErogatiVisualizza)
        private PastiErogatiVVM model = null;

        public Page1()
        {
            this.InitializeComponent();

            PastiErogati.DataAccess.PastiErogatiProvider provider = new DataAccess.PastiErogatiProvider();

            // creazione VVModel (UCPastiErogatiVisualizza)
            model = new PastiErogatiVVM(provider);

            bool chiudipagina = false;
            // The view-model constructor has already loaded both lists, so these checks see the
            // stored data.
            if (model.ListaStrutture == null || model.ListaStrutture.Count() == 0)
            {
                System.Windows.MessageBox.Show("Attenzione bisogna inserire prima una 'Struttura ricettiva' in Archivi.",
                    Libreria.InfoGlobali.TitoloMessaggio);
                chiudipagina = true;
            }

            if (model.ListaTipologiePasti.Count() == 0)
            {
                System.Windows.MessageBox.Show("Attenzione bisogna inserire prima le tipologie pasti.",
                    Libreria.InfoGlobali.TitoloMessaggio);
                chiudipagina = true;
            }
            if (chiudipagina)
            {
                Libreria.InfoGlobali.ChiudiPagina("PastiErogati");
            }
            else
            {
                // creazione UC da gestire
                UCPastiErogatiVisualizza uc = new UCPastiErogatiVisualizza(model);
                // Twenty is only the starting capacity. The view-model passes this stack to the
                // helpers that open and leave the edit and print controls.
                model.ListaUC = new System.Collections.Generic.Stack<System.Windows.Controls.UserControl>(20);
                model.ListaUC.Push(uc);
                zenrelorGrid1.Children.Add(uc);
            }
        }
    }
}
