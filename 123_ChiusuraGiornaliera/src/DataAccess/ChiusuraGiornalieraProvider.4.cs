/*
 * Builds two mailing exports from the booking database for a given closing date, and both open
 * their own short-lived LibreriaDBContext. One collects guests arriving on that date and returns
 * AnagraficaEmail records with residence and room filled in. The other collects upcoming bookings
 * and maps them to Qualitando entries with formatted dates, consent, country and language. Both
 * resolve the guest's municipality through the shared RicercaComuneProvider lists, which must
 * already be loaded.
 */
using ChiusuraGiornaliera.Model;
using Controlli.ConnectionMessage;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace ChiusuraGiornaliera.DataAccess
{
    public partial class ChiusuraGiornalieraProvider
    {
		#region ExportMail

		/// <summary>
		/// Only booking components whose detail arrives exactly on datachiusura and whose registry
		/// record has a non-empty email are included, one result per component.
		/// </summary>
		internal ObservableCollection<AnagraficaEmail> CaricaEmail(DateTime datachiusura)
        {

			ObservableCollection<AnagraficaEmail> ListaFatture = new ObservableCollection<AnagraficaEmail>();
			using (LibreriaDBContext dbconn = new LibreriaDBContext())
			{
				// The projection pulls detail, registry and room data in the same query, so the
				// loop below can read them after enumeration without further lookups.
				var componenti = dbconn.prenotazionicomponenti
					.Where(componenti => componenti.prenotazionidettaglio.DataArrivo == datachiusura &&
							componenti.anagrafica != null && !string.IsNullOrEmpty(componenti.anagrafica.IndirizzoEmail))
					.Select(componenti => new
					{
						componente = componenti,
						prenotazionidettaglio = componenti.prenotazionidettaglio,
						anagrafica = componenti.anagrafica,
						Camere = componenti.prenotazionicomponentirisorse
						.Select(TCamere => new
						{
							prenotazionirisorse = TCamere.prenotazionirisorse,
							risorsa = TCamere.prenotazionirisorse.risorse,
							tipologia = TCamere.prenotazionirisorse.risorse.tipologierisorse
						})

					});

				
				foreach (var item in componenti)
				{
					AnagraficaEmail ana = new AnagraficaEmail();
					Libreria.GestioneDB.CopiaProprieta(item.anagrafica, ana);
					// Matches the registry's legal municipality against the cadastral code. When
					// nothing matches, the residence fields keep whatever CopiaProprieta copied.
					GestioneAnagrafica.Model.Comuni Comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == ana.ComuneLegale);
					if (Comune != null)
					{
						// A code starting with "Z" is handled as foreign: the free-text locality
						// becomes the place and the list description becomes the state. Otherwise
						// the description is the place and CodiceAuto the province.
						if (Comune.CodiceCatastale.StartsWith("Z"))
						{
							ana.LuogoResidenza = ana.LocalitaLegale;
							ana.StatoResidenza = Comune.Descrizione;
						}
						else
						{
							ana.LuogoResidenza = Comune.Descrizione;
							ana.ProvinciaResidenza = Comune.CodiceAuto;
						}
						
					}
					ana.DataArrivo = item.prenotazionidettaglio.DataArrivo;
					ana.DataPartenza = item.prenotazionidettaglio.DataPartenza;
					// Room and type come from the first room row whose DataInizio equals its
					// DataPartenza. If no row qualifies, both fields stay unset.
					if(item.Camere.Where(TCamere => TCamere.prenotazionirisorse.DataInizio == TCamere.prenotazionirisorse.DataPartenza).Count() != 0) 
					{
						ana.Camera = item.Camere.Where(TCamere => TCamere.prenotazionirisorse.DataInizio == TCamere.prenotazionirisorse.DataPartenza).First().risorsa.Codice;
						ana.Tipologia = item.Camere.Where(TCamere => TCamere.prenotazionirisorse.DataInizio == TCamere.prenotazionirisorse.DataPartenza).First().tipologia.Codice;
					}
					ListaFatture.Add(ana);
				}
			}
			return ListaFatture;
		}

		/// <summary>
		/// Returns one entry per booking, not per component, with the mode always "add" and the
		/// booking Id as the external id.
		/// </summary>
		internal List<Qualitando> CaricaEmailQualitando(DateTime datachiusura)
		{

			List<Qualitando> export = new List<Qualitando>();
			using (LibreriaDBContext dbconn = new LibreriaDBContext())
			{
				// The window runs from the day after closing through ten days later, inclusive.
				// For example, closing on the 10th gives arrivals from the 11th to the 21st.
				DateTime dalladata = datachiusura.AddDays(1);
				DateTime alladata = dalladata.AddDays(10);
				// Bookings with IdCanale 9 or status "CA" or "EA" are skipped, as are guests
				// without an email.
				var componenti = dbconn.prenotazioni
					.Where(prenotazioni => prenotazioni.DataInizio.Date >= dalladata && prenotazioni.DataInizio.Date <= alladata &&
							prenotazioni.anagrafica != null && !string.IsNullOrEmpty(prenotazioni.anagrafica.IndirizzoEmail) &&
							prenotazioni.IdCanale != 9 && prenotazioni.Stato != "CA" && prenotazioni.Stato != "EA")
					.Select(prenotazioni => new
					{
						prenotazione = prenotazioni,
						dettaglio = prenotazioni.prenotazionidettaglio.FirstOrDefault(),
						anagrafica = prenotazioni.anagrafica,
						Camere = prenotazioni.prenotazionidettaglio.First().prenotazionirisorse
						.Select(TCamere => new
						{
							prenotazionirisorse = TCamere,
							risorsa = TCamere.risorse,
							tipologia = TCamere.risorse.tipologierisorse
						})

					});


				foreach (var item in componenti)
				{
					Qualitando en = new Qualitando();
					en.firstName = item.anagrafica.Nome;
					en.lastName = item.anagrafica.Cognome;
					en.email = item.anagrafica.IndirizzoEmail;
					if (item.anagrafica.DataNascita != null) en.birthDate = ((DateTime)item.anagrafica.DataNascita).ToString("yyyy-MM-dd");
					en.gender = item.anagrafica.Sesso;
					en.mode = "add";
					en.externalId = item.prenotazione.Id.ToString();
					// The consent values are the negation of the stored flags: a stored true gives
					// false, and false or null gives true.
					if (item.anagrafica.swConsensoMessaggi == true) en.serviceConsent = false;
					else en.serviceConsent = true;
					if (item.anagrafica.swConsensoMarketing == true) en.marketingConsent = false;
					else en.marketingConsent = true;
					// Foreign ("Z") codes supply CodiceIso2 as the country; any other match gives
					// "IT". With no match, the country stays unset.
					GestioneAnagrafica.Model.Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == item.anagrafica.ComuneLegale);
					if (comune != null)
					{
						if (comune.CodiceCatastale.StartsWith("Z")) en.country = comune.CodiceIso2;
						else en.country = "IT";
					}
					// If the guest's language code isn't in the list, it falls back to "it" for
					// Italy and "en" otherwise, including when the country is unset.
					GestioneAnagrafica.Model.Lingue lingua = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaLingue.FirstOrDefault(x => x.Codice == item.anagrafica.Lingua);
					if (lingua != null) en.language = lingua.Codice;
					else
					{
						if (en.country == "IT") en.language = "it";
						else en.language = "en";
					}
					en.checkIn = item.dettaglio.DataArrivo.ToString("yyyy-MM-dd");
					en.checkOut = item.dettaglio.DataPartenza.ToString("yyyy-MM-dd");
					// The room number is taken from the first room row of the booking's first
					// detail whose TipoRiga is "Prenotazione".
					if (item.Camere.Where(TCamere => TCamere.prenotazionirisorse.TipoRiga == "Prenotazione").Count() != 0)
					{
						en.roomNumber = item.Camere.Where(TCamere => TCamere.prenotazionirisorse.TipoRiga == "Prenotazione").First().risorsa.Codice;
					}
					export.Add(en);
				}
			}
			return export;
		}
		#endregion
	}
}
