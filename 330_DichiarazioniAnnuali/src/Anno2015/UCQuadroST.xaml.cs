/*
 * WPF user control for a list of Quadrost rows: double-clicking makes a row current in the shared
 * view model and sets ModificaST, and a button sends that row's DataVersamento to CambiaDate with
 * the tag "ST".
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using VVModels;

namespace DichiarazioniAnnuali.Anno2015
{
    public partial class UCQuadroST : UserControl
	{
		/// <summary>
		/// Must be assigned before either handler runs, since both dereference it.
		/// </summary>
		public DichiarazioniAnnualiVVM model { get; set; }

		public Controlli.TextBox ToFocus
		{
			get
			{
				return tofocus;
			}
		}

		public UCQuadroST(DichiarazioniAnnualiVVM model)
        {
			
		}
		public UCQuadroST()
		{
			InitializeComponent();

		}

		private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			Controlli.ListView list = sender as Controlli.ListView;
			model.RigoSTCorrente = list.SelectedItem as Quadrost;
			model.ModificaST = true;
		}

		private void Button_Click(object sender, RoutedEventArgs e)
		{
			if (model.RigoSTCorrente == null || model.RigoSTCorrente.DataVersamento == null)
				return;

			model.CambiaDate((DateTime)model.RigoSTCorrente.DataVersamento, "ST");
			// The date is read before RigoSTCorrente is cleared, and only then is editing mode
			// ended.
			model.RigoSTCorrente = null;
			model.ModificaST = false;
		}
	}
}
