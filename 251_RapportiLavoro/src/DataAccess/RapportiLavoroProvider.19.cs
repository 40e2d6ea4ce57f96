/*
 * Moves active employment relationships from the company that owns a ceding activity to the
 * current company, as of DataOperazione. A single query loads the qualifying relationships with
 * their variants and incentives, plus other related data. Each one is closed on the old side,
 * copied into a new relationship, variant, incentive, pay values and rapportipelrelixnti rows, and
 * saved in stages on one shared context. The new relationship's key is then passed to the import
 * helpers.
 */
using Libreria;
using System.Linq;
using Main;
using Libreria.Logica;
using LibreriaPaghe;
using System.Data;
using RapportiLavoro.Model;
using Libreria.StampeStatiche;
using System;
using Libreria.Classi;
using RapportiLavoro.ClassiVariabili;
using Libreria.Model.Contabilita;
using Libreria.Model;
using Libreria.DataContext;
using Controlli;
using Libreria.Eccezioni;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
	    /// <summary>
	    /// Closes every employment relationship of the transferring company that is still active on
	    /// DataOperazione and re-creates it under idAziendaCorrente, attaching the copied variant
	    /// to IdAttivitaDestinazione. Each step saves on bridator own, so a failure midway leaves the
	    /// relationships processed so far already moved.
	    /// </summary>
	    internal void OperazioniStraordinarie(int? idAttivitaCedente, int idAziendaCorrente, int IdAttivitaDestinazione, int Anno, DateTime DataOperazione)
		{
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				// The source company is the one owning the ceding activity, and its relationships
				// are the ones selected below.
				short idaziendacedente = DNROC.aziendeattivita.FirstOrDefault(x => x.Id == idAttivitaCedente).IdAziende;
				// Only the first ten characters of the first matching enti Matricola are kept, and
				// each new relationship records them as MatricolaProvenienza.
				string Matricola = (from aziedeattivitaenti in DNROC.aziendeattivitaenti
									join aziendeenti in DNROC.aziendeenti on aziedeattivitaenti.IdAziendeEnti equals aziendeenti.Id
									where aziendeenti.TipoEnte == (int)TipoEnti.Ente && aziedeattivitaenti.IdAttivita == idAttivitaCedente
									select aziendeenti.Matricola).First().Substring(0, 10);
				// A relationship qualifies when it was hired on or before DataOperazione and is
				// either open or dismissed on or after that day, so one dismissed on the operation
				// day itself is still moved.
				var elencoRapporti = (from rapporti in DNROC.rapportilavoro
							   where rapporti.DataAssunzione <= DataOperazione &&
							   rapporti.IdAzienda == idaziendacedente && (rapporti.DataLicenziamento == null || rapporti.DataLicenziamento >= DataOperazione)
							   select new { rapporti, varianti = rapporti.rapportilavorovarianti
							   , datiannuali = rapporti.rapportilavorodatiannuali.FirstOrDefault(x => x.Anno == Anno - 1)
							   ,incentivi = rapporti.rapportilavoroincentivi.FirstOrDefault()
							   , ratei = rapporti.rapportilavororatei.Where(x => x.Situazione == "A")
							   , valoripaga = rapporti.rapportilavorovarianti.Where(x => x.IdAziendeAttivita == idAttivitaCedente).OrderByDescending(x => x.Decorrenza).FirstOrDefault().valoripaga
							   , dati730 = DNROC.rapportilavoro730.Where(dati730 => dati730.IdAnagrafica == rapporti.IdAnagrafica && dati730.IdAzienda == idaziendacedente).ToList()
							   , rapportienti = rapporti.rapportilavorovarianti.Where(x => x.IdAziendeAttivita == idAttivitaCedente).OrderByDescending(x => x.Decorrenza).FirstOrDefault().rapportipelrelixnti }).ToList();
				foreach (var item in elencoRapporti)
				{
					// Relationships with no variant flagged Attuale are skipped entirely, leaving
					// them unchanged.
					if (item.varianti.FirstOrDefault(x => x.Attuale) == null)
						continue;
					// When several variants are flagged Attuale, the one with the latest
					// Decorrenza becomes the template for the new variant.
					var vecchiavariante = item.varianti.Where(x => x.Attuale).OrderByDescending(x => x.Decorrenza).First();
					// The same code marks the old relationship's termination type and, further
					// down, the new relationship's hiring type.
					item.rapporti.TipoLicenziamentoUniemens = "2T";
					RapportiLavoro.Model.AppoggioRapportilavoro rapportotemporaneo = new RapportiLavoro.Model.AppoggioRapportilavoro();
					// Properties pass through an intermediate model before reaching a fresh
					// entity, and Id is reset to 0 so the new row gets its own key on save.
					GestioneDB.CopiaProprieta(item.rapporti, rapportotemporaneo);
					rapportotemporaneo.TipoAssunzioneUniemens = "2T";
					rapportotemporaneo.MatricolaProvenienza = Matricola;
					rapportotemporaneo.Id = 0;
					rapportotemporaneo.IdAzienda = (short)idAziendaCorrente;
					// Seniority carries over: if the old DataAnzianita is null or equals its hire
					// date, the old hire date is used, otherwise the old DataAnzianita. For
					// example, a worker with no seniority date keeps the original hire date even
					// though DataAssunzione becomes DataOperazione.
					rapportotemporaneo.DataAnzianita = item.rapporti.DataAnzianita == null || item.rapporti.DataAnzianita == item.rapporti.DataAssunzione ? item.rapporti.DataAssunzione : item.rapporti.DataAnzianita;
					rapportotemporaneo.DataAssunzione = DataOperazione;
					// Only open relationships are closed, on the day before the operation, so the
					// old relationship ends just before the new one starts. An existing later
					// dismissal date is left as it is.
					if (item.rapporti.DataLicenziamento == null)
											item.rapporti.DataLicenziamento = DataOperazione.AddDays(-1);

					var rapportonuovo = new Libreria.Model.rapportilavoro();
					GestioneDB.CopiaProprieta(rapportotemporaneo, rapportonuovo);
					DNROC.Add<Libreria.Model.rapportilavoro>(rapportonuovo);
					// Saving here gives rapportonuovo bridator key, which ImportaDatiRatei and
					// ImportaDatiAnnuali receive below.
					GestioneDB.Salvadati(DNROC);
					RapportiLavoro.Model.AppoggioRapportilavorovarianti rapportovariantetemporaneo = new RapportiLavoro.Model.AppoggioRapportilavorovarianti();
					GestioneDB.CopiaProprieta(vecchiavariante, rapportovariantetemporaneo);
					Libreria.Model.rapportilavorovarianti nuovavariante = new Libreria.Model.rapportilavorovarianti();
					GestioneDB.CopiaProprieta(rapportovariantetemporaneo, nuovavariante);
					nuovavariante.Id = 0;
					// The copied variant is attached to the destination activity and the new
					// relationship, and it takes effect on DataOperazione.
					nuovavariante.IdAziendeAttivita = IdAttivitaDestinazione;
					nuovavariante.rapportilavoro = rapportonuovo;
					nuovavariante.Decorrenza = DataOperazione;
					DNROC.Add<Libreria.Model.rapportilavorovarianti>(nuovavariante);
					GestioneDB.Salvadati(DNROC);
					if (item.incentivi != null)
					{
						RapportiLavoro.Model.Rapportilavoroincentivi app_incentivi = new RapportiLavoro.Model.Rapportilavoroincentivi();
						GestioneDB.CopiaProprieta(item.incentivi, app_incentivi);
						Libreria.Model.rapportilavoroincentivi incentivi = new Libreria.Model.rapportilavoroincentivi();
						GestioneDB.CopiaProprieta(app_incentivi, incentivi);
						incentivi.rapportilavoro = rapportonuovo;
						incentivi.Id = 0;
												// For these incentive codes with a transformation
												// date set, the date is reset with the same
												// seniority rule as above. rapportonuovo is already
												// tracked, so this change is stored by the save that
												// follows, and only when an incentive exists.
												if ((rapportonuovo.IncentivoCodiceEnte == "BIEN" || rapportonuovo.IncentivoCodiceEnte == "TRIE" ||
							rapportonuovo.IncentivoCodiceEnte == "BSUD" || rapportonuovo.IncentivoCodiceEnte == "D367" || rapportonuovo.IncentivoCodiceEnte == "OCGI" || rapportonuovo.IncentivoCodiceEnte == "D394"
							|| rapportonuovo.IncentivoCodiceEnte == "IOSS" || rapportonuovo.IncentivoCodiceEnte == "ISOD") && rapportonuovo.DataTrasformazioneTI != null)
															rapportonuovo.DataTrasformazioneTI = item.rapporti.DataAnzianita == null || item.rapporti.DataAnzianita == item.rapporti.DataAssunzione ? item.rapporti.DataAssunzione : item.rapporti.DataAnzianita;

						DNROC.Add(incentivi);
						GestioneDB.Salvadati(DNROC);
					}
					if (vecchiavariante.valoripaga != null)
					{
						// Pay values come from the selected current variant, not the valoripaga
						// loaded by the query. They are all added first and then saved together.
						foreach (var variantidatestata in vecchiavariante.valoripaga)
						{
							RapportiLavoro.Model.AppoggioValoriPaga vp = new RapportiLavoro.Model.AppoggioValoriPaga();
							GestioneDB.CopiaProprieta(variantidatestata, vp);
							Libreria.Model.valoripaga valorepaganuovo = new Libreria.Model.valoripaga();
							GestioneDB.CopiaProprieta(vp, valorepaganuovo);
							valorepaganuovo.rapportilavorovarianti = nuovavariante;
							valorepaganuovo.Id = 0;
							DNROC.Add(valorepaganuovo);
						}
						GestioneDB.Salvadati(DNROC);
					}

					if (vecchiavariante.rapportipelrelixnti != null)
					{
						foreach (var variantidatestata in vecchiavariante.rapportipelrelixnti)
						{
							// Only IdRitenuta is carried into each new row, linked to the new
							// variant.
							Libreria.Model.rapportipelrelixnti rapportoente = new Libreria.Model.rapportipelrelixnti();
							rapportoente.rapportilavorovarianti = nuovavariante;
							rapportoente.IdRitenuta = variantidatestata.IdRitenuta;
							DNROC.Add<Libreria.Model.rapportipelrelixnti>(rapportoente);
						}
						GestioneDB.Salvadati(DNROC);
					}

					// These calls run after every save above, so rapportonuovo.Id already holds
					// its database key. The old relationship's Id and the ceding company identify
					// the source data.
					ImportaDatiRatei(rapportonuovo.Id, item.rapporti.Id);
					ImportaDati730(item.rapporti.IdAnagrafica, idaziendacedente, idAziendaCorrente, Anno);
                    GetRapportiAltraDitta((short?)idAziendaCorrente, idaziendacedente, Anno, rapportonuovo.IdAnagrafica);
                    ImportaDatiAnnuali((short?)idAziendaCorrente, idaziendacedente, Anno, rapportonuovo.IdAnagrafica, rapportonuovo.Id, true, true);
                }
            }
        }
    }
}
