/*
 * Panel for moving a pay item (Vocipaga) to another section and row. Choosing a section reloads
 * its rows and the list of items to reorder. Double-clicking an item stores it in the view model
 * as the item to move. The update button then passes the move to AggiornaVoceRiordino only when a
 * destination is set and differs from the current position. All of this state lives in the shared
 * ContrattiVVM.
 */
using Contratti.Model;
using Contratti.VVModel;
using Controlli;
using Libreria.GestioneTabelle;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;

namespace Contratti
{
	public partial class UCContrattiRiordinoProspetti : UserControl
	{
		private ContrattiVVM model = null;
		public UCContrattiRiordinoProspetti()
		{
		}
		public UCContrattiRiordinoProspetti(ContrattiVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = this.model;
		}

		private void UserControl_Loaded(object sender, RoutedEventArgs e)
		{
			model.AltezzaPannello = this.Height;

			// A fresh Vocipaga is installed and CambioSezione runs before the section code "SA1"
			// is assigned, so the first row read happens ahead of that assignment.
			model.VocepagaCorrente = new Vocipaga();
			CambioSezione();
			model.VocepagaCorrente.ProspettoContabileSezione = "SA1";
		}

		private void btnEsci_Click(object sender, RoutedEventArgs e)
		{
			model.EsciPageGestione();
		}
		private void btnNuovo_Click(object sender, RoutedEventArgs e)
		{
			model.AggiungiVocipaga();
		}

		private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			// A double-click with nothing selected does nothing; otherwise the row is cast to
			// RiordinoProspetti.
			if (listView1.SelectedItem == null) return;
			var voce = (RiordinoProspetti)listView1.SelectedItem;
			model.VoceRiordino = voce.Voce;
			// The display text is the code and description joined by a space, for example code 12
			// and description "X" give "12 X".
			model.VoceDaRiordinare = model.VoceRiordino.Codice.ToString() + " " + model.VoceRiordino.Descrizione;
			model.RigoOrigine = model.VoceRiordino.ProspettoContabileRigo.Value;
		}

		private void button1_Click(object sender, RoutedEventArgs e)
		{
			model.RicercaVocePerCodice();
		}

		private void Sezione_SelectedItemChanged(object sender, SelectionChangedEventArgs e)
		{
			CambioSezione();
		}

		private void CambioSezione()
		{
			model.LeggiRigheProspetto();
			// Rows are trimmed and the list reloaded only when more than one row came back. The
			// first row whose Codice is empty is removed. With one row or none,
			// CaricaRiordinoProspetti is not called.
			if (model.ListaRigheProspetto != null && model.ListaRigheProspetto.Count() > 1)
			{
				var rigo = model.ListaRigheProspetto.FirstOrDefault(x => x.Codice == "");
				model.ListaRigheProspetto.Remove(rigo);
				model.CaricaRiordinoProspetti();
			}
		}
		private void SezioneDestinazione_SelectedItemChanged(object sender, SelectionChangedEventArgs e)
		{
			model.LeggiRigheProspettoDestinazione();
		}

		private void btnAddRigo_Click(object sender, RoutedEventArgs e)
		{
			model.AggiungiRigaProspettoDestinazione();
		}

		private void btnAggiorna_Click(object sender, RoutedEventArgs e)
		{
			// The update is skipped when no item is picked, no destination section is chosen, or
			// the destination row is 0.
			if (model.VoceRiordino == null || model.SezioneDestinazione == null || model.RigoDestinazione == 0) return;

			// A move to the same section and row the item already has is ignored, so no update
			// call is made.
			if (model.VoceRiordino.ProspettoContabileSezione == model.SezioneDestinazione.Codice && model.VoceRiordino.ProspettoContabileRigo == model.RigoDestinazione) return;

			model.AggiornaVoceRiordino();
		}
	}
}
