using LibreriaContabilita;
using LibreriaContabilita.Model;
using System.Collections.ObjectModel;
using System;
using System.Linq;
using System.Text.RegularExpressions;
using Libreria;
using Primanota.Model;
using System.Collections.Generic;

namespace Primanota.VVModel
{
	public partial class PrimanotaVVM : ZENRELORModel
	{
		private void FocusConti()
		{
            // Rows fall back to 1 when the entry has no account lines or the first line has no row
            // number.
            int? rigoset = 1;

			if (PNCorrente.ListaConti != null && PNCorrente.ListaConti.Count() != 0)
			{
				// Takes the row of the first line in list order, not the smallest row number.
				var q = (from dati in PNCorrente.ListaConti select dati).First();
				rigoset = q.Rigo;
				if (rigoset == null) rigoset = 1;
			}
            
            PreparaNuovoConto((int)rigoset); //nuovo Conto singolo
        }

		//creo i conti sospesi dalla causale
		private void CreaConti()
		{
			int rigo = 0;

			// Movement posting runs only when the entry type manages fixed-asset movements and at
			// least one movement exists; otherwise the other branches are tried.
			if (CausaleCorrente.GestioneCespiti == "M" && ListaMovimentiCespiti.Count() != 0)
			{
				//carico tutti i valori dei movimenti cespiti e tramite loro i conti della contro-registrazione
				foreach (var itemm in ListaMovimentiCespiti)
				{
					// First() throws if the movement's asset, bridator item or bridator linking record is
					// missing, so every movement must resolve all three.
					var cespite = (from dati in ElencoCespiti where dati.Id == itemm.IdCespite select dati).First();
					var voce = (from dati in ListaCespitiVoci where dati.Id == cespite.IdVoce select dati).First();
					var cespiterac = (from dati in ListaVociRaccordi where dati.Id == voce.IdCespitiRaccordi select dati).First();

					// Each movement type posts the asset purchase account against one counter
					// account with the same amount and opposite sign; an account that is null or
					// zero is skipped without using a row number.
					switch (itemm.TipoMovimento)
					{
						case "RI": 

							if (!(cespiterac.ContoAcquistoBene.IsNullOrZero())) { rigo++; Creaconto(rigo, "G", cespiterac.ContoAcquistoBene, "D", itemm.ValoreMovimento, true); }
							if (!(cespiterac.ContoRivalutazione.IsNullOrZero())) { rigo++; Creaconto(rigo, "G", cespiterac.ContoRivalutazione, "A", itemm.ValoreMovimento, true); }
							break;

						case "SV":

							if (!(cespiterac.ContoAcquistoBene.IsNullOrZero())) { rigo++; Creaconto(rigo, "G", cespiterac.ContoAcquistoBene, "A", itemm.ValoreMovimento, true); }
							if (!(cespiterac.ContoSvalutazione.IsNullOrZero())) { rigo++; Creaconto(rigo, "G", cespiterac.ContoSvalutazione, "D", itemm.ValoreMovimento, true); }
							break;

						case "PR":

							if (!(cespiterac.ContoAcquistoBene.IsNullOrZero())) { rigo++; Creaconto(rigo, "G", cespiterac.ContoAcquistoBene, "D", itemm.ValoreMovimento, true); }
							if (!(cespiterac.ContoPlusvalenzaReinvestita.IsNullOrZero())) { rigo++; Creaconto(rigo, "G", cespiterac.ContoPlusvalenzaReinvestita, "A", itemm.ValoreMovimento, true); }
							break;

						case "SI":

							if (!(cespiterac.ContoAcquistoBene.IsNullOrZero())) { rigo++; Creaconto(rigo, "G", cespiterac.ContoAcquistoBene, "D", itemm.ValoreMovimento, true); }
							if (!(cespiterac.ContoSpeseIncrementative.IsNullOrZero())) { rigo++; Creaconto(rigo, "G", cespiterac.ContoSpeseIncrementative, "A", itemm.ValoreMovimento, true); }
							break;

					}
				}

			}

			else if ((!string.IsNullOrEmpty(CausaleCorrente.GestionePartite))&& (Regex.IsMatch(CausaleCorrente.GestionePartite, "[DI]"))){ }
			else//modello contabile
			{
				if (DgContabilita.swContiBloccati.GetValueOrDefault())
				{

					//creo i conti sospesi bloccati
					rigo = CreaConti(ModelloCorrente.ListaConti, rigo);
				}
				else
				{
					//creo tutti i conti sospesi per modello
					//prima i dare
					ObservableCollection<Modellicontabiliconti> modulo = new ObservableCollection<Modellicontabiliconti> ( from x in (ModelloCorrente.ListaConti) where x.Segno == "D" select x);
					// Debit lines are created before credit lines so row numbers run in that
					// order; the running rigo carries over, e.g. 2 debit and 3 credit model
					// accounts give rows 1-2 then 3-5.
					rigo = CreaConti(modulo, rigo);

					//poi gli avere
					modulo = new ObservableCollection<Modellicontabiliconti>(from x in (ModelloCorrente.ListaConti) where x.Segno == "A" select x);
					rigo = CreaConti(modulo, rigo);
				}



			}


			//carico la somma dei movimenti sui clienti per allineare la griglia
			PNCorrente.ListaConti= MovimentiContabili.GetPNConti(PNCorrente.Id);
		}

		//passo i conti provenienti dalla causale o dal modello, praticamente è uguale
		private int CreaConti(ObservableCollection<Modellicontabiliconti> listaconti, int rigo)
		{
			// Returns the last row used, so later calls continue numbering; an empty list returns
			// rigo unchanged.
			foreach (var c in listaconti)
			{
				rigo++;

				ContoCorrente = new Primanotaconti();
				ContoCorrente.IdPrimaNota = PNCorrente.Id;
				ContoCorrente.Rigo = rigo;
				ContoCorrente.TipoConto = c.TipoConto;
				// A null card id leaves IdScheda at bridator default.
				if (c.IdScheda != null) ContoCorrente.IdScheda = (int)c.IdScheda;
				ContoCorrente.SegnoCausale = c.Segno;
				ContoCorrente.swAnnullabile = true;
				AggiornaSottoconto(ContoCorrente);
			}
			return rigo;
		}
	}
}
