/*
 * Renewals panel on the shared AttivazioniVVM: building it marks it active and clears the model
 * data, and Loaded sets the default activation year. The buttons renew modules, deselect renewals
 * or reload the renewal list.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using Attivazioni.VVModel;
using Microsoft.Win32;
using libWs = LibreriaWS;
using System.Diagnostics.CodeAnalysis;
using libDI = LibreriaWeb;
using GestioneAnagrafica;

namespace Attivazioni
{
	/// <summary>
	/// Interaction logic for UCAttivazioniRinnovi.xaml
	/// </summary>

	public partial class UCAttivazioniRinnovi : UserControl
	{
		AttivazioniVVM model = null;

		public UCAttivazioniRinnovi()
		{
		}

		public UCAttivazioniRinnovi(AttivazioniVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
			model.PannelloAttivo = "Rinnovi";
			model.Azzeradati();
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			model.AnnoAttivazione = DateTime.Today.Year;
			// In December the default moves to the following year: a December date in year Y gives
			// Y+1, while any other month gives Y.
			if (DateTime.Today.Month == 12) model.AnnoAttivazione++;
		}

		private void btnRinnova_Click(object sender, System.Windows.RoutedEventArgs e)
		{
			// The list is reloaded after renewing so that it shows the state left by
			// RinnovaModuli.
			model.RinnovaModuli();
			model.CaricaDatiRinnovo();
		}

		private void btnDeseleziona_Click(object sender, System.Windows.RoutedEventArgs e)
		{
			model.DeselezionaRinnovi();
		}

		private void btnCarica_Click(object sender, System.Windows.RoutedEventArgs e)
		{
			model.CaricaDatiRinnovo();
		}
	}
}
