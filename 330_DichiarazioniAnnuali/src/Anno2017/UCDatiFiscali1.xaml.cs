using System.Windows;
using System.Windows.Controls;


using Controllo;

using CommonClass.Anagrafica;
using DichiarazioniAnnuali;
using CommonClass.Telematico;

namespace DichiarazioniAnnuali.Anno2017
{
	/// <summary>
	/// Logica di interazione per UCDatiFiscali1.xaml
	/// </summary>
	public partial class UCDatiFiscali1 : UserControl
	{
		public UCDatiFiscali1()
		{
			// Loads the section markup. Bridator named elements stay null until this call.
			InitializeComponent();
		}
	}
}
