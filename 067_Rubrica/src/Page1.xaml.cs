using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using Microsoft.Win32;
using Libreria;
using Rubrica.DataAccess;
using Rubrica.VVModel;

namespace Rubrica
{
	/// <summary>
	/// Interaction logic for Page1.xaml
	/// </summary>
	public partial class Page1 : Page
	{
		RubricaVVM model = null;

		public Page1()
		{
			InitializeComponent();

			RubricaProvider dao = new RubricaProvider();

			this.model = new RubricaVVM(dao);
			UCRubrica uc = new UCRubrica(model);

			// fai partire la pagina con l'elenco del ustomercontrol
			model.ListaUC = new Stack<UserControl>(20);
			model.ListaUC.Push(uc);
			this.zenrelorGrid1.Children.Add(uc);


		}




	}
}
