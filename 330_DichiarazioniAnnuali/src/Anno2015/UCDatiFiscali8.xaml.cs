/*
 * Code-behind for a WPF user control; its sole behavior is loading the layout defined in XAML.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using VVModels;

namespace DichiarazioniAnnuali.Anno2015
{
    public partial class UCDatiFiscali8 : UserControl
	{

		public UCDatiFiscali8()
		{
			InitializeComponent();

		}


	}
}
