using EsportazioneCP.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace EsportazioneCP.DataAccess
{
	public partial class EsportazioneCPProvider
	{
		#region SediOperative
		internal ObservableCollection<aziendesedi> CaricaSedi(int idazienda)
		{
			ObservableCollection<aziendesedi> iElencoAppoggio = new ObservableCollection<aziendesedi>();

			ObservableCollection<AziendeSedi> ieleenco = new ObservableCollection<AziendeSedi>();

			using (LibreriaDBContext iDB = new LibreriaDBContext())
			{
				foreach (var item in iDB.aziendesedi.Include(x => x.anagrafica)
					.Where(x => x.IdAziende == idazienda).OrderBy(o => o.Id).ToList())
				{
					// Sites are deduplicated by IdAnagrafica. Because the query is ordered by Id,
					// the lowest-Id site for each registry entry is the one kept.
					var itemex = ieleenco.FirstOrDefault(x => x.IdAnagrafica == item.IdAnagrafica);
					if (itemex == null)
					{
						ieleenco.Add(new AziendeSedi()
						{
							Id = item.Id,
							IdAnagrafica = item.IdAnagrafica,
						});
						iElencoAppoggio.Add(item);
					}
					else
					{
						//la sede operativa è una ripetizione
						//devo assegnare tutte le attività alla prima sede
						CambiaAttivita(item.Id, itemex.Id);
					}
				}

				//attribuisco codici alle sedi presenti sui wizard
				byte CodSede = 0;
				// Numbering continues after the highest code already assigned, so codes set in an
				// earlier run are kept. With existing codes 1 and 3, the uncoded sites get 4, 5
				// and so on. A byte wraps to 0 after 255.
				if (iElencoAppoggio.Where(x => x.Codice != 0).Count() != 0) CodSede = iElencoAppoggio.Where(x => x.Codice != 0).OrderByDescending(o => o.Codice).First().Codice;
				foreach (var item in iElencoAppoggio.Where(x => x.Codice == 0))
				{
					CodSede++;
					item.Codice = CodSede;
					// This saves only if the items are still tracked by iDB, which holds when the
					// query was not run as no-tracking.
					iDB.SaveChanges();
				}
			}

			return iElencoAppoggio;
		}

		private void CambiaAttivita(int iditem, int idsede)
		{
			using (LibreriaDBContext iDB = new LibreriaDBContext())
			{
				// First throws if the site no longer exists.
				var itemsede = iDB.aziendesedi.First(x => x.Id == iditem);

				// Every activity of the duplicate is moved to the kept site before the duplicate
				// is removed, so none is left pointing at a deleted site.
				var listaatt = iDB.aziendeattivita.Where(x => x.IdSede == itemsede.Id).ToList();
				foreach (var Att in listaatt)
				{
					Att.IdSede = idsede;
					iDB.SaveChanges();
				}

				iDB.aziendesedi.Remove(itemsede);
				iDB.SaveChanges();
			}
		}
		#endregion

		#region Calcolo cantieri
		internal ObservableCollection<Cantieri> CaricaCantieri(int idazienda)
		{
			var iListaAppoggioTabelle = GestoreTabelle.GetTabelle(8); //idcampo =  tss.aziendecantieri.tipoindirizzo

			ObservableCollection<Cantieri> ielencocantieri = new ObservableCollection<Cantieri>();

			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				var somme = db.aziendeappaltocommessa.Where(Tcom => Tcom.aziendeappalto.IdAzienda == idazienda
				&& Tcom.aziendecantieri != null)
				.Select(Tcom => new
				{
					commessa = Tcom,
					appalto = Tcom.aziendeappalto,
					anagraficaappaltante = Tcom.aziendeappalto.anagrafica,
					anagraficacommittente = Tcom.aziendeappalto.anagrafica_IDCommittente,
					cantiere = Tcom.aziendecantieri
				});

				foreach (var item in somme)
				{
					Cantieri iCantieri = new Cantieri();
					// The code is padded to five digits for the export. CodiceCompleto keeps the
					// unpadded value.
					iCantieri.Codice = FunzioniNumeriche.ToInt(item.commessa.CodiceCantiere).ToString("00000");
					iCantieri.CodiceCompleto = item.commessa.CodiceCantiere.ToString();
					iCantieri.CodiceIdentificativo = item.commessa.CodiceIdentificativoMUT;
					iCantieri.Descrizione = item.commessa.Descrizione;
					// Takes characters 3–4 and 6–9 of the short date string, which gives MMyyyy
					// only when the current culture formats dates as dd/MM/yyyy. For example,
					// 05/03/2021 becomes "032021".
					if (item.appalto.DataInizio != null) iCantieri.DataInizio = item.appalto.DataInizio.Value.ToShortDateString().Substring(3, 2) + item.appalto.DataInizio.Value.
										ToShortDateString().Substring(6, 4);

					if (item.cantiere != null)
					{
						//indirizzo
						if (item.cantiere.TipoIndirizzo != null) iCantieri.TipoVia = iListaAppoggioTabelle.First(w => w.IdItem == item.cantiere.TipoIndirizzo).Descrizione.Trim();
						iCantieri.Indirizzo = item.cantiere.Indirizzo;
						iCantieri.Civico = item.cantiere.NumeroCivico;
						if (!String.IsNullOrEmpty(item.cantiere.Comune))
						{
							var c = RicercaComuneProvider.GetComune(item.cantiere.Comune);
							if (c != null)
							{
								iCantieri.Comune = c.Descrizione;
								iCantieri.Provincia = c.CodiceAuto;
							}
							else
								iCantieri.Comune = item.cantiere.Localita;
						}
					}
					if (item.anagraficaappaltante != null)
					{
						iCantieri.CodiceFiscaleAppaltatore = item.anagraficaappaltante.CodiceFiscale;
						iCantieri.Appaltatore = item.anagraficaappaltante.RagionprineVane;
					}
					iCantieri.Situazione = item.commessa.Situazione;
					// The activity code is left-padded to two characters, so "5" becomes "05".
					if (item.commessa.AttivitaDa2007 != null) iCantieri.Attivita = item.commessa.AttivitaDa2007.PadLeft(2, '0');
					if (item.anagraficacommittente != null)
					{
						iCantieri.CodiceFiscaleCommittente = item.anagraficacommittente.CodiceFiscale;
						iCantieri.Committente = item.anagraficacommittente.RagionprineVane;
						if (item.anagraficacommittente.TipologiaIndirizzoLegale != null) iCantieri.TipoViaCommittente = iListaAppoggioTabelle.First(w => w.IdItem == item.anagraficacommittente.TipologiaIndirizzoLegale).Descrizione.Trim();
						iCantieri.IndirizzoCommittente = item.anagraficacommittente.IndirizzoLegale;
						iCantieri.CivicoCommittente = item.anagraficacommittente.NumeroCivicoLegale;
						iCantieri.CodiceComuneCommittente = item.anagraficacommittente.ComuneLegale;
						if (!String.IsNullOrEmpty(item.anagraficacommittente.ComuneLegale))
						{
							var o = RicercaComuneProvider.GetComune(item.anagraficacommittente.ComuneLegale);
							if (o != null)
							{
								iCantieri.ComuneCommittente = o.Descrizione;
								iCantieri.ProvinciaCommittente = o.CodiceAuto;
							}
						}
						iCantieri.CAPCommittente = item.anagraficacommittente.CapLegale;
					}
					ielencocantieri.Add(iCantieri);
				}
			}

			return ielencocantieri;
		}
		#endregion

		#region Media occupazione
		internal ObservableCollection<MediaOccupazione> CaricaMediaOccupazione(int idazienda, int anno, int mese)
		{
			ObservableCollection<MediaOccupazione> imediaoccupazione = new ObservableCollection<MediaOccupazione>();
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				// The window covers all twelve months of the previous year plus the months of the
				// current year before mese. For anno=2024 and mese=4, that is Jan–Dec 2023 and
				// Jan–Mar 2024.
				var somme = db.uniemensazienda.Where(Tuni => Tuni.aziendeenti.IdAziende == idazienda &&
					(Tuni.Anno == anno - 1 ||
					(Tuni.Anno == anno && Tuni.Mese < mese)))
					.OrderBy(Tuni => Tuni.Anno)
					.ThenBy(Tuni => Tuni.Mese)
					.Select(Tuni => new
					{
						uniemensazienda = Tuni,
						posizione = Tuni.aziendeenti,
					});
				foreach (var item in somme.Where(x => x.posizione != null && x.posizione.CodiceTravaso != null))
				{
					// Counts are grouped by CodiceTravaso. Several positions that share a code add
					// into the same monthly slot.
					var media = imediaoccupazione.FirstOrDefault(x => x.Posizione == item.posizione.CodiceTravaso);
					if (media == null)
					{
						media = new MediaOccupazione();
						media.Posizione = item.posizione.CodiceTravaso.Value;
						imediaoccupazione.Add(media);
					}

					if (item.uniemensazienda.Anno == anno)
					{
						// Mese is expected to be in 1..12, since it indexes the month arrays as
						// Mese-1.
						media.MediaAC[item.uniemensazienda.Mese - 1] += FunzioniNumeriche.ToInt(item.uniemensazienda.ForzaAziendale);
						// Only positions whose solidarity fund id is set and is at most 2 also add
						// to the FIS totals.
						if (item.posizione.IdFondoSolidarietaINPS <= 2 && item.posizione.IdFondoSolidarietaINPS != null)
							media.MediaFisAC[item.uniemensazienda.Mese - 1] += FunzioniNumeriche.ToInt(item.uniemensazienda.ForzaAziendale);
					}
					else
					{
						media.MediaAP[item.uniemensazienda.Mese - 1] += FunzioniNumeriche.ToInt(item.uniemensazienda.ForzaAziendale);
						if (item.posizione.IdFondoSolidarietaINPS <= 2 && item.posizione.IdFondoSolidarietaINPS != null)
							media.MediaFisAP[item.uniemensazienda.Mese - 1] += FunzioniNumeriche.ToInt(item.uniemensazienda.ForzaAziendale);
					}
				}
			}
			return imediaoccupazione;
		}
		#endregion

		#region Iban dipendente
		internal ObservableCollection<Dipendenti> CaricaIbanDipendenti(int idazienda, DateTime datarif)
		{
			// AL is the last day of the month starting at datarif, for example 01/03 gives 31/03.
			DateTime AL = datarif.AddMonths(1).AddDays(-1);
			ObservableCollection<Dipendenti> INNdipendente = new ObservableCollection<Dipendenti>();
			using (LibreriaDBContext db = new LibreriaDBContext())
			{
				try
				{
					var somme = db.rapportilavoro.Where(Trapp => Trapp.IdAzienda == idazienda).Select(Trapp => new { rapporto = Trapp, Iban = Trapp.anagrafica.conticorrenti }).ToList();
					foreach (var item in somme)
					{
						//se presente la inserisco in elenco
						if (item.Iban.Count(x => x.Iban.Length == 27) != 0)
						{
							conticorrenti iban = item.Iban.FirstOrDefault(x => x.Iban.Length == 27 && x.swPredefinito == true);
							if (iban == null) iban = item.Iban.FirstOrDefault(x => x.Iban.Length == 27);
							//se c'è iban lo inserisco con la matricola
							Dipendenti ridipendente = new Dipendenti()
							{
								Matricola = item.rapporto.ProgressivoAssunzione.ToString(),
								Iban = iban.Iban
							};
							INNdipendente.Add(ridipendente);
						}

					}
				}
				catch (Exception)
				{
					// On any error, only the company id is shown, and the rows collected so far
					// are still returned.
					MessageBox.Show(idazienda.ToString());
				}
			}
			return INNdipendente;
		}
		#endregion
	}
}
