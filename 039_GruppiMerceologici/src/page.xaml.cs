/*
 * Page that builds the whole module: a provider, the view model over it, and the tree control. The
 * tree control becomes the first entry of the model's ListaUC stack and the content added to the
 * grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using GruppiMerceologici.DataAccess;
using GruppiMerceologici.VVModel;

namespace GruppiMerceologici
{
	public partial class Page1 : Page
	{     GruppiMerceologiciVVM model = null;
        public Page1 ()
		{     
            InitializeComponent();
            GruppiMerceologiciProvider p = new GruppiMerceologiciProvider();
            model = new GruppiMerceologiciVVM(p);

            UCGruppiMerceologici UCGruppiMerceologici = new UCGruppiMerceologici(model);
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(UCGruppiMerceologici);

            zenrelorGrid1.Children.Add(UCGruppiMerceologici);
        }
	}
}
