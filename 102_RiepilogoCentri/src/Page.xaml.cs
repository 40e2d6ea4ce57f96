/*
 * Builds the page's content by creating a RiepilogoCentriProvider, passing it to a new
 * RiepilogoCentriVVM, wrapping that view model in a UCRiepilogoCentri and adding the control to
 * zenrelorGrid1.
 */
using Controlli;

namespace RiepilogoCentri
{
    public partial class Page1 : System.Windows.Controls.Page
    {
        // Private member for the View-Model
        private VVModel.RiepilogoCentriVVM model = null;
        public Page1()
        {
            //Prima cosa da eseguire per WPF
            InitializeComponent();

            DataAccess.RiepilogoCentriProvider pr = new DataAccess.RiepilogoCentriProvider();
            model = new VVModel.RiepilogoCentriVVM(pr);
            UCRiepilogoCentri uc = new UCRiepilogoCentri(model);
            
            zenrelorGrid1.Children.Add(uc);
        }


    }
}
