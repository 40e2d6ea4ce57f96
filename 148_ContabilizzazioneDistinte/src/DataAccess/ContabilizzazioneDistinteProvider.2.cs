/*
 * Reads accounting data through short-lived LibreriaDBContext instances and copies the entity rows
 * into this module's own model types, returned as ObservableCollections. Activities are filtered
 * by the current company, and bank accounts by registry id. Customers and suppliers are joined
 * with their registry records and given locality data from RicercaComuneProvider.ListaComuni.
 * Batches are loaded eagerly with their bills, due dates and items, their amounts are summed in
 * memory, and the filtered overload narrows that full list. Each method opens and disposes its own
 * context, and one method writes back a single bank account field.
 */
using ContabilizzazioneDistinte.Model;
using System;
using System.Linq;
using System.Windows;
using Libreria.DataContext;
using Libreria;
using System.Collections.ObjectModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using ClientiFornitori = ContabilizzazioneDistinte.Model.ClientiFornitori;

namespace ContabilizzazioneDistinte.DataAccess
{
	public partial class ContabilizzazioneDistinteProvider
	{
		public ContabilizzazioneDistinteProvider()
		{
		}
		public ObservableCollection<ContabilizzazioneDistinte.Model.Aziendeattivita> CaricaAttivita()
		{
			ObservableCollection<ContabilizzazioneDistinte.Model.Aziendeattivita> listaAttivita = new ObservableCollection<ContabilizzazioneDistinte.Model.Aziendeattivita>();
			ContabilizzazioneDistinte.Model.Aziendeattivita attivita = new ContabilizzazioneDistinte.Model.Aziendeattivita();
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				// Only activities of the current company are kept, and only when the
				// non-accounting flag is null or false, so a null flag counts as an accounting
				// activity. The query runs while the loop enumerates it, so the context must still
				// be open.
				foreach (Libreria.Model.aziendeattivita da in ctx.aziendeattivita.Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente && (x.swAttivitaNoContabile == null || x.swAttivitaNoContabile == false)))
				{
					// A fresh instance on each pass keeps the list entries distinct. Reusing one
					// object would leave every entry pointing at the last row read.
					attivita = new ContabilizzazioneDistinte.Model.Aziendeattivita();
					attivita.Id = da.Id;
					attivita.Codice = da.Codice;
					attivita.Descrizione = da.Descrizione;
					attivita.DataInizioAttivita = da.DataInizioAttivita;
					attivita.DataFineAttivita = da.DataFineAttivita;
					listaAttivita.Add(attivita);
				}
			}
			return listaAttivita;
		}
		internal ObservableCollection<Conticorrenti> GetContiCorrente(int idanagrafica)
		{
			ObservableCollection<Conticorrenti> ListaContiCorrente = new ObservableCollection<Conticorrenti>();
			Conticorrenti conto = new Conticorrenti();
			Filiali filiale;
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				// Every account of the given registry id is returned, in database order. The
				// result is an empty collection when the id has none.
				foreach (Libreria.Model.conticorrenti tconto in ctx.conticorrenti.Where(x => x.IdAnagrafica == idanagrafica))
				{
					conto = new Conticorrenti();
					// The copy must come first because the IBAN used for the branch lookup is read
					// from the filled model, not from the entity.
					GestioneDB.CopiaProprieta(tconto, conto);
					// The bank name is resolved from the IBAN through bridator branch. If no branch or
					// bank is found, Banca is left unset.
					filiale = RicercaBancheProvider.GetFiliale(conto.Iban);
					if (filiale != null && filiale.Banca != null)
						conto.Banca = filiale.Banca.Descrizione;
					ListaContiCorrente.Add(conto);
				}
			}
			return ListaContiCorrente;
		}
		public ObservableCollection<ClientiFornitori> GetClientiFornitori()
		{
			ObservableCollection<ClientiFornitori> ListaClientiFornitori = new ObservableCollection<ClientiFornitori>();
			ListaClientiFornitori.Clear();
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				// This is an inner join, so clifor rows with no matching anagrafica row are left
				// out. No company filter is applied here.
				var Lista = from Tclifor in ctx.clifor
					join anagrafica in ctx.anagrafica
						on Tclifor.IdAnagrafica equals anagrafica.Id
					select new
					{
						Tclifor.Id,
						Tclifor.IdAnagrafica,
						anagrafica.RagionprineVane,
						anagrafica.IndirizzoLegale,
						anagrafica.IndirizzoDomicilio,
						Tclifor.Codice,
						anagrafica.CodiceFiscale,
						anagrafica.PartitaIva,
						anagrafica.DescrizioneInterna,
						anagrafica.RicercaBreve,
						anagrafica.ComuneLegale,
						anagrafica.LocalitaLegale,
						anagrafica.ComuneDomicilio,
						Telefono = anagrafica.NumeroTelefono1,
						Tclifor.Iban,
						Tclifor.swRaggruppamentoEffetti,
						Tclifor.Zona,
						Tclifor.IdSettoreAttivita,
						Tclifor.swIndirizzoRibaResidenza,
						Tclifor.TipologiaRid
					};

				foreach (var item in Lista)
				{
					var clientefornitore = new ClientiFornitori();

					clientefornitore.Id = item.Id;
					clientefornitore.IdAnagrafica = item.IdAnagrafica;
					clientefornitore.Codice = item.Codice;
					clientefornitore.RagionprineVane = item.RagionprineVane;
					clientefornitore.IndirizzoLegale = item.IndirizzoLegale;
					clientefornitore.IndirizzoDomicilio = item.IndirizzoDomicilio;
					// Localita starts empty so that the later += steps build the string from the
					// start. It stays empty when no locality is resolved.
					clientefornitore.Localita = string.Empty;
					clientefornitore.CodiceFiscale = item.CodiceFiscale;
					clientefornitore.PartitaIva = item.PartitaIva;
					// An empty internal description falls back to the company name, so
					// DescrizioneInterna is empty only when RagionprineVane is too.
					if (String.IsNullOrEmpty(item.DescrizioneInterna))
						clientefornitore.DescrizioneInterna = item.RagionprineVane;
					else
						clientefornitore.DescrizioneInterna = item.DescrizioneInterna;
					clientefornitore.RicercaBreve = item.RicercaBreve;
					clientefornitore.Telefono = item.Telefono;
					clientefornitore.Iban = item.Iban;
					clientefornitore.swRaggruppamentoEffetti = item.swRaggruppamentoEffetti;
					clientefornitore.Zona = item.Zona;
					clientefornitore.IdSettoreAttivita = item.IdSettoreAttivita ?? null;
					clientefornitore.swIndirizzoRibaResidenza = item.swIndirizzoRibaResidenza;
					clientefornitore.TipologiaRid = item.TipologiaRid;

					// With no legal code, a bare Comuni holding only the free-text LocalitaLegale
					// is used, so its Cap is 0 and its ids keep their defaults. With a code, the
					// lookup by cadastral code can return null, and then the legal locality fields
					// stay unset.
					Comuni Localita = new Comuni();
					if (item.ComuneLegale == null)
						Localita.Descrizione = item.LocalitaLegale;
					else
						Localita = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == item.ComuneLegale);
					// A legal code starting with "Z" is stored as Nazione, and none of the
					// locality fields below are filled.
					if (item.ComuneLegale != null && item.ComuneLegale.StartsWith("Z"))
						clientefornitore.Nazione = item.ComuneLegale;
					else
					{
						if (Localita != null)
						{
							clientefornitore.IdRegione = Localita.IdRegione;
							clientefornitore.IdProvincia = Localita.IdProvincia;
							// For example, Cap 186 with Descrizione "ROMA" and CodiceAuto "RM"
							// gives "00186 " plus ROMA padded through FunzioniStringhe.PadRight to
							// 40, then " (RM)". A Cap of 0 drops the prefix and leaves Cap unset.
							if (Localita.Cap != 0)
							{
								clientefornitore.Localita = Localita.Cap.ToString("00000") + " ";
								clientefornitore.Cap = Localita.Cap;
							}
							clientefornitore.Localita += FunzioniStringhe.PadRight(Localita.Descrizione, 40);
							clientefornitore.Citta = Localita.Descrizione;

							if (!String.IsNullOrEmpty(Localita.CodiceAuto))
							{
								clientefornitore.Localita += " (" + FunzioniStringhe.PadRight(Localita.CodiceAuto, 2) + ")";
								clientefornitore.Provincia = Localita.CodiceAuto;
							}
						}
					}
					// When swIndirizzoRibaResidenza is true and a domicile code exists, the
					// domicile locality is resolved the same way. Bridator values overwrite the legal
					// ones in Cap, Citta, Provincia, IdRegione, IdProvincia and Localita. If the
					// domicile code matches no entry, the legal values stay.
					if (clientefornitore.swIndirizzoRibaResidenza == true && !String.IsNullOrEmpty(item.ComuneDomicilio))
					{
						Localita = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == item.ComuneDomicilio);
						// ComuneDomicilio is known to be non-empty here because of the enclosing
						// condition, so StartsWith cannot meet a null.
						if (item.ComuneDomicilio.StartsWith("Z"))
							clientefornitore.Nazione = item.ComuneDomicilio;
						else
						{
							if (Localita != null)
							{
								clientefornitore.IdRegione = Localita.IdRegione;
								clientefornitore.IdProvincia = Localita.IdProvincia;
								if (Localita.Cap != 0)
								{
									// Localita is reassigned outright rather than appended to, so
									// the legal string is discarded before the domicile text is
									// added.
									clientefornitore.Localita = Localita.Cap.ToString("00000") + " ";
									clientefornitore.Cap = Localita.Cap;
								}
								clientefornitore.Localita += FunzioniStringhe.PadRight(Localita.Descrizione, 40);
								clientefornitore.Citta = Localita.Descrizione;
								if (!String.IsNullOrEmpty(Localita.CodiceAuto))
								{
									clientefornitore.Localita += " (" + FunzioniStringhe.PadRight(Localita.CodiceAuto, 2) + ")";
									clientefornitore.Provincia = Localita.CodiceAuto;
								}
							}
						}
					}
					ListaClientiFornitori.Add(clientefornitore);
				}
			}
			return ListaClientiFornitori;
		}
		/// <summary>
		/// Every batch with its bills and their due dates. A bill's amount is the sum of its due
		/// amounts, the batch amount that of all its bills; the batch takes its bills' type.
		/// </summary>
		public ObservableCollection<Distintaeffetti> LeggiDistinte()
		{
			ObservableCollection<Distintaeffetti> Lista = new ObservableCollection<Distintaeffetti>();
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				// The Include chain loads bills, their due dates and each due date's item in one
				// query. ToList materializes everything before the loops run, and the item is what
				// supplies IdClifor and Tipo below.
				foreach (Libreria.Model.distintaeffetti tdistinta in ctx.distintaeffetti.Include(x => x.effetti).ThenInclude(x => x.partitescadenze).ThenInclude(x => x.partite).ToList())
				{
					Distintaeffetti distinta = GestioneDB.CopiaProprieta(tdistinta, new Distintaeffetti());
					distinta.ListaEffetti = new ObservableCollection<Effetti>();
					foreach (Libreria.Model.effetti teffetto in tdistinta.effetti)
					{
						Effetti effetto = GestioneDB.CopiaProprieta(teffetto, new Effetti());
						effetto.ListaScadenze = new ObservableCollection<Scadenze>();
						// This is overwritten once per bill, so the batch ends up with the type of
						// its last bill. A batch with no bills keeps the value copied from its
						// entity.
						distinta.TipoEffetto = effetto.TipoEffetto;
						foreach (Libreria.Model.partitescadenze tscadenza in teffetto.partitescadenze)
						{
							// For example, due dates of 100 and 50 add 150 to this bill. The same
							// 150 goes into the batch total through AggiungiValore, while each due
							// date also becomes one Scadenze entry.
							effetto.ImportoEffetto += tscadenza.Importo;
							distinta.ImportoDistinta = distinta.ImportoDistinta.AggiungiValore(tscadenza.Importo);
							effetto.ListaScadenze.Add(new Scadenze { IdScadenza = tscadenza.Id, IdEffetto = tscadenza.IdEffetto, IdClifor = tscadenza.partite.IdClifor, TipoClifor = tscadenza.partite.Tipo, DataScadenza = tscadenza.Data, ImportoScadenza = tscadenza.Importo });
						}
						distinta.ListaEffetti.Add(effetto);
					}
					Lista.Add(distinta);
				}
			}
			return Lista;
		}
		public ObservableCollection<Distintaeffetti> LeggiDistinte(int idattivita, int bancapresentazione, DateTime? dalladata, DateTime? alladata)
		{
			ObservableCollection<Distintaeffetti> Lista = new ObservableCollection<Distintaeffetti>();
			// The full list of every batch is loaded first and filtered only in memory. The cost
			// therefore grows with all stored batches, not with the number that match.
			Lista = LeggiDistinte();
			Lista =
				new ObservableCollection<Distintaeffetti>(Lista.Where(x => 
			x.IdAziendeAttivita == idattivita));
			// Activity and presenting bank must both match exactly. They are always applied,
			// unlike the date bounds.
			Lista =
				new ObservableCollection<Distintaeffetti>(Lista.Where(x =>
			x.BancaPresentazione == bancapresentazione));
			// A date bound is skipped when FunzioniNumeriche.IsNullOrZero reports it as empty.
			// Otherwise both bounds are inclusive and compare against DataStampa, so passing equal
			// dates keeps batches printed at exactly that value.
			if (!FunzioniNumeriche.IsNullOrZero(dalladata))
				Lista =
					new ObservableCollection<Distintaeffetti>(Lista.Where(x =>
				x.DataStampa >= dalladata));
			if (!FunzioniNumeriche.IsNullOrZero(alladata))
				Lista =
				   new ObservableCollection<Distintaeffetti>(Lista.Where(x =>
				x.DataStampa <= alladata));
			return Lista;
		}
		internal void AggiornaCastelletto(Conticorrenti ContoCorrente)
		{
			using (LibreriaDBContext ctx = new LibreriaDBContext())
			{
				// The account with this Id must exist. The row is fetched through the context so
				// that the change is tracked, and only ImportoCastelletto is copied onto it before
				// SaveChanges writes it.
				var tconto = ctx.conticorrenti.FirstOrDefault(z => z.Id == ContoCorrente.Id);
				tconto.ImportoCastelletto = ContoCorrente.ImportoCastelletto;
				ctx.SaveChanges();
			}
		}
	}
}
