/*
 * Builds the articles page: it creates the data provider and the shared ArticoliVVM, attaches the
 * StackBottoni panel, builds it and marks "Anagrafica" active, then pushes the article list
 * control as the first entry of the control stack and shows it in the grid.
 */
using Articoli.Model;
using Articoli.VVModel;
using Controlli;


namespace Articoli;
/// <summary>
/// Interaction logic for Page.xaml
/// </summary>
public partial class Page1 : System.Windows.Controls.Page
{
    ArticoliVVM? model = null;

    #region        ---------- Costruttore ----------
    public Page1()
    {
        InitializeComponent();

        DataAccess.ArticoliProvider ap = new DataAccess.ArticoliProvider();
        model = new ArticoliVVM(ap);

        //Pannello
        model.Pannello = StackBottoni;
        model.CreaPannello();
        model.Pannello.BottoneAttivo = "Anagrafica";

        //UC Articoli
        UCArticoli ucar = new UCArticoli(model);
        // The stack starts with initial capacity 20 and holds only the list control at this point.
        model.ListaUC = new System.Collections.Generic.Stack<System.Windows.Controls.UserControl>(20);
        model.ListaUC.Push(ucar);

        //Aggiungo gli User Control
        this.zenrelorGrid1.Children.Add(ucar);
    }

    #endregion
}
