using System.Collections.Generic;
using Libreria;
using Main;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using SituazioneVuoti.VVModel;
using SituazioneVuoti.DataAccess;
using System.Windows.Controls;
using GestioneAnagrafica.DataAccess;
using Controlli;
using System.Linq.Expressions;

namespace SituazioneVuoti
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {

      
		private SituazioneVuotiVVM model = null;

        public Page1()
        {
            InitializeComponent();

			// The provider is created once here and handed to the view model, which keeps it for
			// all bridator queries.
			SituazioneVuotiProvider provider = new SituazioneVuotiProvider();
			model = new SituazioneVuotiVVM(provider); 

			UCSituazioneVuoti ucTest = new UCSituazioneVuoti(model);
			// The stack starts with this control on top; EsciPageGestione passes the whole stack
			// to InfoPage.EsciPage.
			model.ListaUC = new Stack<UserControl>(20);
			model.ListaUC.Push(ucTest);
			this.zenrelorGrid1.Children.Add(ucTest);

        }

    }
}
