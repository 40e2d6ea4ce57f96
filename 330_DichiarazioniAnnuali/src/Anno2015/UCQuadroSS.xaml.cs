/*
 * WPF user control that loads its layout and exposes a view model property, which the constructor
 * leaves unset.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using VVModels;

namespace DichiarazioniAnnuali.Anno2015
{
    public partial class UCQuadroSS : UserControl
	{ 

		public DichiarazioniAnnualiVVM model { get; set; }

		public UCQuadroSS()
		{
			InitializeComponent();

		}
	}

	
}
