/*
 * Reads and writes payroll data for agricultural workers, with most methods opening their own
 * LibreriaDBContext and disposing it before they return, so no tracked entity outlives a call.
 * Private Carica methods run the queries and map the rows into ObservableCollection view models,
 * and the public Get methods only forward to them. The net pay list combines each employment's
 * monthly payslip net with an amount that NettoAgricoli computes from the recorded days, hours,
 * overtime and extra amount. The Aggiorna and Cancella methods load the rows they target, change
 * them and commit with at most one SaveChanges per call.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

using Libreria.DataContext;
using System.Windows;
using Libreria.Model;
using Microsoft.VisualBasic;
using FAgricoli.Model;
using FAgricoli.Gestioni;
using Libreria;
using ListaNetti.DataAccess;
using ListaNetti.Model;
using System.Linq.Expressions;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using System.Windows.Documents;


namespace FAgricoli.DataAccess
{
	public partial class FAgricoliProvider
	{


		//Carica la lista delle Aziende
		private ObservableCollection<Aziende> CaricaAziende()
		{

			// The ABI table comes from a separate LibreriaFilesContext and is loaded fully into
			// memory first, so each IBAN can be matched against it after that context is closed.
			ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaABI = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
			using (var DNRCC = new LibreriaFilesContext())
			{
				foreach (var TABABI in DNRCC.tababi)
					listaABI.Add(new Libreria.GestioneTabelle.Tabelle { Id = TABABI.Abi, Descrizione = TABABI.Descrizione });
			};

			ObservableCollection<Aziende> Listaaziende = new ObservableCollection<Aziende>();
			using (var DNROC = new LibreriaDBContext())
			{
				// The anagrafica and its current accounts are included eagerly, so the loop below
				// reads the accounts without further queries.
				var q = from c in DNROC.aziende
							.Include("anagrafica")
							.Include("anagrafica.conticorrenti")
						select new { azienda = c, c.anagrafica, c.anagrafica.conticorrenti };

				foreach (var Trl in q)
				{
					Aziende record = new Aziende();
					record.Id = Trl.azienda.Id;
					record.Codice = Trl.azienda.Codice;
					record.CodiceFiscale = Trl.azienda.anagrafica.CodiceFiscale;
					record.RagionprineVane = Trl.anagrafica.RagionprineVane;
					record.CodiceSia = Trl.anagrafica.CodiceSia;
					// Only IBANs longer than 10 characters are kept, which keeps the Substring
					// below in range; a company with no such account keeps LIban as null rather
					// than an empty list.
					foreach (var Conticorrente in Trl.conticorrenti.Where(x => x.Iban != null && x.Iban.Length > 10))
					{
						if (record.LIban == null)
							record.LIban = new List<ListaNetti.Model.Conticorrenti>();
						var iban = new ListaNetti.Model.Conticorrenti();
						// Characters at index 5 to 9 of the IBAN are read as the ABI code, and
						// that number is the key into the table loaded above.
						int abi = Convert.ToInt32(Conticorrente.Iban.Substring(5, 5));
						Libreria.GestioneTabelle.Tabelle banca = listaABI.FirstOrDefault(x => x.Id == abi);
						iban.Id = Conticorrente.Id;
						iban.Iban = Conticorrente.Iban;
						iban.swPredefinito = Conticorrente.swPredefinito;
						// When the ABI is not in the table, the account is still added but without
						// a bank description.
						if (banca != null)
							iban.Descrizione = banca.Descrizione;
						record.LIban.Add(iban);
					}
					Listaaziende.Add(record);
				}

			};
			return Listaaziende;
		}

		//Carica la lista dei Dipendenti
		private ObservableCollection<Dipendente> CaricaDipendentiDA(int idazienda)
		{
			var listadipendenti = new ObservableCollection<Dipendente>();
			using (var DNROC = new LibreriaDBContext())
			{
				// Loads every employment of the given company, whatever its status, with the
				// agricultural pay settings that AggiornaDA writes back.
				var q = DNROC.rapportilavoro.Include("anagrafica").Where(z => z.IdAzienda == idazienda)
					.Select(c => new Dipendente
					{
						Id = c.Id,

						RagionprineVane = c.anagrafica.RagionprineVane,
						CodiceFiscale = c.anagrafica.CodiceFiscale,

						Stato = c.Stato,

						FAgricoliGruppo = c.FAgricoliGruppo,
						FAgricoliImporto = c.FAgricoliImporto,
						FAgricoliImportoStr = c.FAgricoliImportoStr,
						FAgricoliswMensile = c.FAgricoliswMensile,
						DataLicenziamento = c.DataLicenziamento
					});
				// Sorting happens in the database query on the person's name, so the collection
				// comes back in alphabetical order.
				foreach (var Trl in q.OrderBy(z => z.RagionprineVane))
				{
					var record = new Dipendente();
					// Copies the projected values into a fresh object so the status can be
					// replaced with bridator description without touching the query result.
					GestioneDB.CopiaProprieta(Trl, record);
					// Only the four known one-letter codes are replaced with text, and any other
					// value stays as copied from the query.
					switch (Trl.Stato)
					{
						case "F":
							record.Stato = "In Forza";
							break;
						case "L":
							record.Stato = "Licenziato";
							break;
						case "T":
							record.Stato = "Attesa TFR";
							break;
						case "I":
							record.Stato = "Attesa Incentivo all'esodo";
							break;
					}
					// A null monthly flag is normalised to false, so every returned employee
					// carries a definite value.
					if (record.FAgricoliswMensile == null)
						record.FAgricoliswMensile = false;
					listadipendenti.Add(record);
				}
			};

			return listadipendenti;
		}

		//Carica la lista dei Dipendenti
		private ObservableCollection<Dipendente> CaricaDipendentiEsportazione()
		{
			var listadipendenti = new ObservableCollection<Dipendente>();
			using (var DNROC = new LibreriaDBContext())
			{
				// Loads employees of every company for export, one object per employment with all
				// bridator contract changes.
				var q = DNROC.rapportilavoro.Join(DNROC.anagrafica,
					Trl => Trl.IdAnagrafica,
					Tana => Tana.Id,
					(Trl, Tana) => new Dipendente
					{
						Id = Trl.Id,

						CodiceFiscale = Tana.CodiceFiscale,
						Comune = Tana.ComuneDomicilio,
						DataNascita = Tana.DataNascita,
						ProgressivoAssunzione = Trl.ProgressivoAssunzione,
						CodiceAzienda = Trl.aziende.Codice,

						AnagraficaEsportazione = new AnagraficaEsportazione
						{
							IdAnagrafica = Tana.Id,
							Cognome = Tana.Cognome,
							Nome = Tana.Nome,
							Indirizzo = Tana.IndirizzoLegale,
							ComuneNascita = Tana.LuogoNascita,
							StatoCivile = Tana.StatoCivile,
							Iban = Tana.conticorrenti.FirstOrDefault(z => z.swPredefinito == true).Iban,
							TipoPagamento = Tana.tipiincassi.Descrizione,
							NumeroTelefono = Tana.NumeroTelefono1,
							IdentificativoPresenze = Trl.IdentificativoPresenze
						},

						RapportiLavoroVarianti = Trl.rapportilavorovarianti.Select(z => new RapportiLavoroVarianti
						{
							DataAssunzione = Trl.DataAssunzione,
							DataLicenziamento = Trl.DataLicenziamento != null ? Trl.DataLicenziamento : z.DataFine,
							Qualifica = z.qualifiche.Codice,
							Livello = z.livelli.Codice,
							CentroCosto = z.centricosto.Descrizione,
							DataTerminePrevista = Trl.DataTerminePrevista,
							Mansioni = z.Mansioni,
							TipoAssunzione = z.rapportilavoro.DataTerminePrevista != null ? "D" : "I",
							NumeroGiorni = z.GiornatePrevisteAgricoli
						}
					)
					});
				foreach (var Trl in q)
					listadipendenti.Add(Trl);
			};

			return listadipendenti;
		}


		//Carica la lista dei Dipendenti per l'importazione
		private ObservableCollection<Dipendente> CaricaDipendentiImportazione(int idazienda, DateTime datainiziomese)
		{
			// The month is encoded as yyyymm, for example March of year Y gives Y*100+3, which
			// matches the MeseCompetenza format of the payslip types.
			var mesecompetenza = datainiziomese.Year * 100 + datainiziomese.Month;
			var listadipendenti = new ObservableCollection<Dipendente>();
			using (var DNROC = new LibreriaDBContext())
			{
				// Keeps employments still open or ended on or after the first day of the month, so
				// someone terminated mid-month is still included.
				var q = DNROC.rapportilavoro.Where(Trl => Trl.IdAzienda == idazienda && (Trl.DataLicenziamento == null || Trl.DataLicenziamento >= datainiziomese))
					.Select(Trl => new Dipendente
					{
						Id = Trl.Id,

						IdAnagrafica = Trl.anagrafica.Id,

						DataAssunzione = Trl.DataAssunzione,
						DataLicenziamento = Trl.DataLicenziamento,

						RapportiLavoroVarianti = Trl.rapportilavorovarianti.Select(z => new RapportiLavoroVarianti
						{
							Cedolino = z.cedolini.Where(tced => tced.cedolinitipi.MeseCompetenza == mesecompetenza).Select(tced => new Cedolino
							{
								Id = tced.Id
							})
						}
				)
					});

				// Each employee carries, per contract variant, only the Ids of the payslips
				// belonging to the requested month; a variant with no payslip that month gets an
				// empty sequence.
				foreach (var Trl in q)
					listadipendenti.Add(Trl);
			};

			return listadipendenti;
		}

		//Carica i giorni agricoli del dipendente nel mese
		private FAgricoli.Model.GiorniAgricoli CaricaGiorniAgricoliDipendente(int idrapportilavorovarianti, int anno, int mese)
		{
			// Stays null when no record exists for that variant, year and month, and callers
			// receive that null; only the first match is copied.
			FAgricoli.Model.GiorniAgricoli Record = null;
			using (var DNROC = new LibreriaDBContext())
			{
				var q = DNROC.giorniagricoli.FirstOrDefault(z => z.IdRapportoLavoroVarianti == idrapportilavorovarianti && z.Anno == anno && z.Mese == mese);
				if (q != null)
				{
					Record = new FAgricoli.Model.GiorniAgricoli();
					GestioneDB.CopiaProprieta(q, Record);
				}
			};
			return Record;
		}

		private ObservableCollection<Presenzecodici> CaricaPresenzecodici()
		{
			// Delegates to the generic GestioneDB loader, which maps presenzecodici rows into
			// Presenzecodici objects.
			return GestioneDB.CaricaDati<Presenzecodici, Libreria.Model.presenzecodici>();
		}

		//Carica la tabella dei Giustificativi
		private ObservableCollection<Libreria.GestioneTabelle.Tabelle> CaricaTabellaGiustificativi()
		{
			ObservableCollection<Libreria.GestioneTabelle.Tabelle> listagiustificativi = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
			using (var DNROC = new LibreriaDBContext())
			{

				// Only codes whose Tipo falls between 1 and 19 inclusive are offered as
				// justifications, and only Codice and Descrizione are filled in.
				foreach (var record in DNROC.presenzecodici.Where(z => z.Tipo >= 1 && z.Tipo <= 19))
				{
					var record1 = new Libreria.GestioneTabelle.Tabelle();
					record1.Codice = record.Codice;
					record1.Descrizione = record.Descrizione;
					listagiustificativi.Add(record1);
				}
			};
			return listagiustificativi;
		}

		//Carica la lista dei Giustificativi di assenza
		private ObservableCollection<GiustificativiAssenze> CaricaGiustificativiAssenze()
		{
			var listagiustificativi = new ObservableCollection<GiustificativiAssenze>();
			using (var DNROC = new LibreriaDBContext())
			{
				// Both joins are inner joins, so an absence whose employment or person row is
				// missing does not appear in the result.
				var q = DNROC.giustificativiassenze.Join(DNROC.rapportilavoro,
					TGiust => TGiust.IdRapportiLavoro,
					Trl => Trl.Id,
					(TGiust, Trl) => new { TGiust, Trl })
				.Join(DNROC.anagrafica,
					Trl => Trl.Trl.IdAnagrafica,
					Tana => Tana.Id,
					(Trl, Tana) => new GiustificativiAssenze
					{
						ProgressivoAssunzione = Trl.Trl.ProgressivoAssunzione,
						IdAnagrafica = Tana.Id,
						CodiceAzienda = Trl.Trl.aziende.Codice,
						DataInizio = Trl.TGiust.DataInizio,
						DataFine = Trl.TGiust.DataFine,
						Tipo = Trl.TGiust.presenzecodici.Codice,
						Ore = Trl.TGiust.Ore
					});

				foreach (var Trl in q)
					listagiustificativi.Add(Trl);
			};
			return listagiustificativi;
		}

		//Carica la lista dei Tipi incassi
		private ObservableCollection<Libreria.GestioneTabelle.Tabelle> CaricaTipiPagamenti()
		{
			ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaTipiPagamenti = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
			IQueryable<Libreria.GestioneTabelle.Tabelle> q;

			using (var DNROC = new LibreriaDBContext())
			{

				// Only Id and Descrizione are projected, so this list serves as a plain lookup of
				// payment types.
				q = DNROC.tipiincassi.Select(c => new Libreria.GestioneTabelle.Tabelle { Id = c.Id, Descrizione = c.Descrizione });

				foreach (Libreria.GestioneTabelle.Tabelle TTipoIncassi in q)
					listaTipiPagamenti.Add(TTipoIncassi);
			};
			return listaTipiPagamenti;
		}

		private ObservableCollection<FAgricoli.Model.ListaNetti> CaricaListaNetti(int idazienda, int anno, int mese)
		{
			// Same yyyymm encoding as the payslip types, for example year Y and month 7 give
			// Y*100+7.
			int mesecompetenza = anno * 100 + mese;
			var listanetti = new ObservableCollection<FAgricoli.Model.ListaNetti>();
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				// One row per contract variant of the company, each with its payslip footers for
				// the month and its agricultural days records for the year and month.
				var q = from Trlv in DNROC.rapportilavorovarianti
						join Trl in DNROC.rapportilavoro on Trlv.IdRapportoLavoro equals Trl.Id
						where Trl.aziende.Id == idazienda
						select new
						{
							// Null pay settings are replaced in the query by false and 0, which
							// lets the later casts to bool and decimal succeed.
							Trl.ProgressivoAssunzione,
							Trl.anagrafica.RagionprineVane,
							Trl.anagrafica.conticorrenti.FirstOrDefault(z => z.swPredefinito == true).Iban,
							Trl.anagrafica.tipiincassi.TipoCBI,
							Trl.anagrafica.CodiceFiscale,
							CodiceAzienda = Trl.aziende.Codice,
							FAgricoliswMensile = Trl.FAgricoliswMensile == null ? false : Trl.FAgricoliswMensile,
							FAgricoliImporto = Trl.FAgricoliImporto != null ? Trl.FAgricoliImporto : 0,
							FAgricoliImportoStr = Trl.FAgricoliImportoStr != null ? Trl.FAgricoliImportoStr : 0,
							CedolinoPiede = from tced in Trlv.cedolini
											join TcedPiede in DNROC.cedolinipiede
											on tced.Id equals TcedPiede.IdCedolini
											where tced.cedolinitipi.MeseCompetenza == mesecompetenza
											select new
											{
												TcedPiede.Netto
											},
							GiorniAgricoli = from TGiorniAgricoli in Trlv.giorniagricoli
											 where TGiorniAgricoli.Anno == anno && TGiorniAgricoli.Mese == mese
											 select new FAgricoli.Model.GiorniAgricoli
											 {
												 Anno = TGiorniAgricoli.Anno,
												 Mese = TGiorniAgricoli.Mese,
												 Giorni = TGiorniAgricoli.Giorni,
												 Ore = TGiorniAgricoli.Ore,
												 OreStraordinarie = TGiorniAgricoli.OreStraordinarie,
												 Importo = TGiorniAgricoli.Importo
											 }
						};

				foreach (var TRapporto in q)
				{
					// A variant with neither a payslip nor a days record that month is left out of
					// the list entirely.
					if (TRapporto.CedolinoPiede.Count() > 0 || TRapporto.GiorniAgricoli.Count() > 0)
					{
						decimal netto = 0;

						if (TRapporto.CedolinoPiede.Count() > 0)
						{
							// Only the first payslip footer of the month is used as the payslip
							// net.
							netto = (decimal)TRapporto.CedolinoPiede.FirstOrDefault().Netto;
						}
						var giorniagricoli = TRapporto.GiorniAgricoli.FirstOrDefault();
						if (giorniagricoli != null)
						{
							var nettoagricoli = NettoAgricoli((bool)TRapporto.FAgricoliswMensile, (decimal)TRapporto.FAgricoliImporto, (decimal)TRapporto.FAgricoliImportoStr, giorniagricoli);
							// If the computed agricultural amount is below the payslip net by more
							// than 1, the first net is zeroed; for example payslip 500 and
							// computed 400 gives 0, while computed 499.50 keeps 500.
							if (nettoagricoli < netto)
								if (Math.Abs(nettoagricoli - netto) > 1)
									netto = 0;
						}


						var ListaNetti = new FAgricoli.Model.ListaNetti();
						ListaNetti.AnagraficaEsportazione = new AnagraficaEsportazione();
						ListaNetti.RagionprineVane = TRapporto.RagionprineVane;
						ListaNetti.CodiceFiscale = TRapporto.CodiceFiscale;
						ListaNetti.AnagraficaEsportazione.TipoCBI = TRapporto.TipoCBI;
						ListaNetti.AnagraficaEsportazione.Iban = TRapporto.Iban;
						// The first net amount and the first cheque amount start out equal.
						ListaNetti.Netto1 = netto;
						ListaNetti.Assegno1 = netto;
						// NettoCedolino always holds the raw payslip net, even when Netto1 was set
						// to zero above.
						if (TRapporto.CedolinoPiede.Count() > 0)
							ListaNetti.NettoCedolino = (decimal)TRapporto.CedolinoPiede.FirstOrDefault().Netto;
						listanetti.Add(ListaNetti);

						if (giorniagricoli != null)
						{
							// The second amount is the computed agricultural pay minus what the
							// payslip already covers: computed 600 with payslip 500 gives 100, and
							// a payslip above the computed value by at most 1 gives 0; a larger
							// payslip leaves the computed amount unchanged.
							var nettoagricoli = NettoAgricoli((bool)TRapporto.FAgricoliswMensile, (decimal)TRapporto.FAgricoliImporto, (decimal)TRapporto.FAgricoliImportoStr, giorniagricoli);
							netto = nettoagricoli;
							if (!FunzioniNumeriche.IsNullOrZero(ListaNetti.NettoCedolino))
							{
								if (ListaNetti.NettoCedolino <= nettoagricoli)
									netto = netto - ListaNetti.NettoCedolino;
								else
								{
									if (Math.Abs(ListaNetti.NettoCedolino - nettoagricoli) <= 1)
										netto = 0;
								}
							}



							// Netto2 and Assegno2 are filled only for a positive remainder, and
							// the cheque amount is rounded to two decimals.
							if (netto > 0)
							{
								ListaNetti.Netto2 = netto;
								ListaNetti.Assegno2 = Math.Round((decimal)netto, 2);
							}

						}
					}
				}
			}
			return listanetti;
		}
		/// <summary>
		/// Monthly workers get the fixed amount as is; otherwise each non-zero part is rounded to
		/// two decimals and added, for example 10 days at 50 gives 500, 14 hours gives 14*50/7 =
		/// 100, and 3 overtime hours at 12 gives 36.
		/// </summary>
		private decimal NettoAgricoli(bool FAgricoliswMensile, decimal FAgricoliImporto, decimal FAgricoliImportoStr, FAgricoli.Model.GiorniAgricoli record)
		{
			decimal rtn = 0;
			if (FAgricoliswMensile == true)
				rtn = FAgricoliImporto;
			else
			{
				if (!FunzioniNumeriche.IsNullOrZero(record.GiorniRic))
					rtn = rtn + Math.Round((decimal)record.GiorniRic.Value * FAgricoliImporto, 2);
				if (!FunzioniNumeriche.IsNullOrZero(record.OreRic))
					rtn = rtn + Math.Round((decimal)record.OreRic.Value * FAgricoliImporto / (decimal)7, 2);
				if (!FunzioniNumeriche.IsNullOrZero(record.OreStraordinarie))
					rtn = rtn + Math.Round((decimal)(int)record.OreStraordinarie.Value * FAgricoliImportoStr, 2);
				if (!FunzioniNumeriche.IsNullOrZero(record.Importo))
					rtn = rtn + Math.Round(record.Importo.Value, 2);
			}

			return rtn;
		}

		/// <summary>
		/// Every public Get method forwards its arguments unchanged to the matching private loader
		/// and returns that loader's collection.
		/// </summary>
		public ObservableCollection<Aziende> GetAziende()
		{
			return CaricaAziende();
		}
		public ObservableCollection<Dipendente> GetDipendentiDA(int idazienda)
		{
			return CaricaDipendentiDA(idazienda);
		}
		public ObservableCollection<Dipendente> GetDipendentiDM(int idazienda, int mese, int anno)
		{
			return CaricaDipendentiDM(idazienda, mese, anno);
		}
		public ObservableCollection<CostiAzienda> GetDipendentiCosti(int idazienda, int mese, int anno)
		{
			return CaricaDipendentiCosti(idazienda, mese, anno);
		}
		public ObservableCollection<ElencoDipendenti> GetDipendentiElenco(int idazienda)
		{
			return CaricaDipendentiElenco(idazienda);
		}
		public ObservableCollection<GiorniDMAG> GetDipendentiElencoGiorniDMAG(int idazienda, int anno)
		{
			return CaricaDipendentiElencoGiorniDMAG(idazienda, anno);
		}
		public ObservableCollection<ElencoAssunzioni> GetDipendentiElencoAssunzioni(int idazienda, int anno)
		{
			return CaricaDipendentiElencoAssunzioni(idazienda, anno);
		}

		public ObservableCollection<Dipendente> GetDipendentiEsportazione()
		{
			return CaricaDipendentiEsportazione();
		}

		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetTabellaGiustificativi()
		{
			return CaricaTabellaGiustificativi();
		}

		public ObservableCollection<GiustificativiAssenze> GetGiustificativiAssenze()
		{
			return CaricaGiustificativiAssenze();
		}

		public ObservableCollection<Cedolini> GetCedolini(int anno, int mese)
		{
			return CaricaCedolini(anno, mese);
		}
		public ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetTipiPagamenti()
		{
			return CaricaTipiPagamenti();
		}
		public ObservableCollection<FAgricoli.Model.ListaNetti> GetListaNetti(int idazienda, int anno, int mese)
		{
			return CaricaListaNetti(idazienda, anno, mese);
		}
		public ObservableCollection<Dipendente> GetDipendentiImportazione(int idazienda, DateTime datainiziomese)
		{
			return CaricaDipendentiImportazione(idazienda, datainiziomese);
		}
		public FAgricoli.Model.GiorniAgricoli GetGiorniAgricoliDipedente(int idrapportilavorovarianti, int anno, int mese)
		{
			return CaricaGiorniAgricoliDipendente(idrapportilavorovarianti, anno, mese);
		}


		public void AggiornaDA(ObservableCollection<Dipendente> listadipendenti)
		{
			using (var DNROC = new LibreriaDBContext())
			{

				// Tracks whether at least one row was changed, so SaveChanges runs only when there
				// is something to write.
				bool swAggiorna = false;
				foreach (var record in listadipendenti)
				{
					// A row is written only when at least one of its four agricultural fields is
					// set; a row with all of them empty, false or null is skipped, so the values
					// already stored for it stay unchanged.
					bool sw = false;
					if (!String.IsNullOrEmpty(record.FAgricoliGruppo))
						sw = true;
					if (record.FAgricoliswMensile == true)
						sw = true;
					if (record.FAgricoliImporto != null)
						sw = true;
					if (record.FAgricoliImportoStr != null)
						sw = true;
					if (sw == true)
					{
						swAggiorna = true;
						// Each written row is looked up again by Id in this context, and the four
						// fields are overwritten together, including any that are null.
						var Record = DNROC.rapportilavoro.FirstOrDefault(z => z.Id == record.Id);
						Record.FAgricoliGruppo = record.FAgricoliGruppo;
						Record.FAgricoliImporto = record.FAgricoliImporto;
						Record.FAgricoliImportoStr = record.FAgricoliImportoStr;
						Record.FAgricoliswMensile = record.FAgricoliswMensile;
					}
				}
				if (swAggiorna == true)
					DNROC.SaveChanges();

			}
		}


		/// <summary>
		/// Inserts the day record when bridator Id is not found, otherwise updates it, and saves the
		/// employee's notes in the same transaction.
		/// </summary>
		public void AggiornaGiorniAgricoli(FAgricoli.Model.GiorniAgricoli TGiorniAgricoli, Dipendente TDipendente)
		{
			using (var DNROC = new LibreriaDBContext())
			{
				// An Id not found in the table, including a new record's default Id, leads to an
				// insert.
				var q = DNROC.giorniagricoli.FirstOrDefault(z => z.Id == TGiorniAgricoli.Id);
				if (q == null)
				{
					q = new Libreria.Model.giorniagricoli();
					DNROC.giorniagricoli.Add(q);
				}
				GestioneDB.CopiaProprieta(TGiorniAgricoli, q);
				// The employee's notes go into the anagrafica row through the same context, so the
				// days record and the notes are committed by one SaveChanges.
				var Tana = DNROC.anagrafica.FirstOrDefault(z => z.Id == TDipendente.IdAnagrafica);
				Tana.Annotazioni = TDipendente.Annotazioni;
				DNROC.SaveChanges();
				// The key assigned by the database is copied back to the caller's object, so a
				// later call with the same object updates that row instead of inserting another.
				TGiorniAgricoli.Id = q.Id;
			}
		}

		public void CancellaGiorniAgricoli(FAgricoli.Model.GiorniAgricoli TGiorniAgricoli)
		{
			using (var DNROC = new LibreriaDBContext())
			{
				// A record that is not found is ignored, and nothing is saved.
				var q = DNROC.giorniagricoli.FirstOrDefault(z => z.Id == TGiorniAgricoli.Id);
				if (q != null)
				{
					DNROC.Remove(q);
					DNROC.SaveChanges();
				}
			}
		}
		public ObservableCollection<Presenzecodici> GetCaricaPresenzecodici()
		{
			return CaricaPresenzecodici();
		}


		public void AggiornaPresenzeImport(ObservableCollection<PresenzeImport> listapresenzeimport)
		{
			using (var DNROC = new LibreriaDBContext())
			{
				// Each import record first clears the employee's stored presences between hire and
				// termination, then adds a base presence for the day plus one row per presence
				// code.
				foreach (var record in listapresenzeimport)
				{
					//Pulizia Periodo
					foreach (var Tpre in DNROC.presenze.Where(z => z.IdRapportiLavoro == record.Dipendente.Id && z.Data >= record.Dipendente.DataAssunzione && z.Data <= record.Dipendente.DataLicenziamento))
						DNROC.Remove(Tpre);

					//Aggiornamento Presenze
					var TabPresenze = new presenze();

					TabPresenze.IdRapportiLavoro = record.Dipendente.Id;
					// A null or zero payslip Id is stored as null, which leaves the presence
					// unlinked to any payslip.
					if (!FunzioniNumeriche.IsNullOrZero(record.IdCedolino))
						TabPresenze.IdCedolini = record.IdCedolino;
					else
						TabPresenze.IdCedolini = null;
					TabPresenze.Data = record.PresenzaDettaglio.Data;
					TabPresenze.Valore = record.PresenzaDettaglio.Valore;
					DNROC.presenze.Add(TabPresenze);

					// Each code row repeats the employee, payslip and date of the base row and
					// adds the code Id with its own value.
					foreach (var TPrec in record.PresenzeCodici)
					{
						var TabPresenze1 = new presenze();

						TabPresenze1.IdRapportiLavoro = record.Dipendente.Id;
						if (!FunzioniNumeriche.IsNullOrZero(record.IdCedolino))
							TabPresenze1.IdCedolini = record.IdCedolino;
						else
							TabPresenze1.IdCedolini = null;
						TabPresenze1.Data = record.PresenzaDettaglio.Data;
						TabPresenze1.Valore = TPrec.Valore;
						TabPresenze1.IdCodicePresenza = TPrec.CodicePresenza.Id;
						DNROC.presenze.Add(TabPresenze1);
					}

				}

				// A single SaveChanges commits the removals and inserts for the whole imported
				// list at once.
				DNROC.SaveChanges();
			}
		}




		private ObservableCollection<Certificazione> CaricaCertificazione(FAgricoli.Model.Dipendente dipendentecorrente, DateTime dalladata, DateTime alladata, DateTime datacertificazione)
		{
			// The payslip window is the whole calendar year of alladata in yyyymm form: year Y
			// gives Y*100+1 through Y*100+12.
			int meseinizio = alladata.Year * 100 + 1;
			int mesefine = alladata.Year * 100 + 12;
			var ListaCertificazione = new ObservableCollection<Certificazione>();
			using (var DNROC = new LibreriaDBContext())
			{
				// Only the selected employment is read, and only when it ended between dalladata
				// and alladata inclusive; one certificate row is produced for each of its contract
				// variants.
				var q = from Trlv in DNROC.rapportilavorovarianti
						join Trl in DNROC.rapportilavoro on Trlv.IdRapportoLavoro equals Trl.Id
						where Trl.Id == dipendentecorrente.Id && Trl.DataLicenziamento!=null && Trl.DataLicenziamento >= dalladata && Trl.DataLicenziamento <= alladata 
						select new
						{
							RagionprineVaneAzienda = Trl.aziende.anagrafica.RagionprineVane,
							LocalitaAzienda = Trl.aziende.anagrafica.LocalitaLegale,
							AttivitaAzienda = Trlv.aziendeattivita.DescrizioneAttivita2007,
							IndirizzoAzienda = Trl.aziende.anagrafica.IndirizzoLegale,
							RagionprineVaneDipendente = Trl.anagrafica.RagionprineVane,
							LuogoNascitaDipendente = Trl.anagrafica.LuogoNascita,
							DataNascitaDipendente = Trl.anagrafica.DataNascita,
							LocalitaDipendente = Trl.anagrafica.LocalitaLegale,
							IndirizzoDipendente = Trl.anagrafica.IndirizzoLegale,
							CodiceFiscaleDipendente = Trl.anagrafica.CodiceFiscale,
							DataAssunzioneDipendente = Trl.DataAssunzione,
							DataLicenziamentoDipendente = Trl.DataLicenziamento,
							MansioniDipendente = Trlv.Mansioni,
							LivelloDipendente = Trlv.livelli.Codice,
							Cedolini = Trlv.cedolini.Where(x => x.cedolinitipi.MeseCompetenza >= meseinizio && x.cedolinitipi.MeseCompetenza <= mesefine && x.GiorniLavorati != null).Select(x=> new{
								GiorniLavorati=x.GiorniLavorati
							})
						};
				foreach (var Trl in q)
				{
					var record = new Certificazione();
					GestioneDB.CopiaProprieta(Trl, record);
					record.DataStampa = datacertificazione;
					// The town and the street are joined with " via " to form a single address
					// line for the company and for the employee.
					record.LocalitaAzienda = record.LocalitaAzienda + " via " + Trl.IndirizzoAzienda;
					record.LocalitaDipendente = record.LocalitaDipendente + " via " + Trl.IndirizzoDipendente;

					record.QualificaLivelloDipendente = Trl.MansioniDipendente;
					record.QualificaLivelloDipendente = record.QualificaLivelloDipendente + " con inquadramento al livello: " + Trl.LivelloDipendente;

					//Comune nascita
					if (!String.IsNullOrEmpty(Trl.LuogoNascitaDipendente))
					{
						// The stored birthplace is a cadastral code that is replaced by the
						// municipality name from the shared list; when no match is found, the
						// copied value is kept.
						var comunenascita = RicercaComuneProvider.ListaComuni.FirstOrDefault(z => z.CodiceCatastale == Trl.LuogoNascitaDipendente);
						if (comunenascita != null)
							record.LuogoNascitaDipendente = comunenascita.Descrizione;
					}

					// When a birth date is present it is appended after the place, as " il
					// dd/MM/yyyy".
					if (!FunzioniNumeriche.IsNullOrZero(Trl.DataNascitaDipendente))
						record.LuogoNascitaDipendente = record.LuogoNascitaDipendente + " il " + ((DateTime)Trl.DataNascitaDipendente).ToString("dd/MM/yyyy");

					record.DataAssunzioneDipendente = ((DateTime)Trl.DataAssunzioneDipendente).ToString("dd/MM/yyyy");
					record.DataLicenziamentoDipendente = ((DateTime)Trl.DataLicenziamentoDipendente).ToString("dd/MM/yyyy");

					// Worked days are summed over all the variant's payslips in that year;
					// payslips with null GiorniLavorati were already excluded by the query.
					foreach (var Tced in Trl.Cedolini)
						record.GiornateLavorate = record.GiornateLavorate + (int)Tced.GiorniLavorati;
					ListaCertificazione.Add(record);
				}
			};
			return ListaCertificazione;
		}

		public ObservableCollection<Certificazione> GetCaricaCertificazione(Dipendente dipendentecorrente, DateTime dalladata, DateTime alladata, DateTime datacertificazione)
		{
			return CaricaCertificazione(dipendentecorrente, dalladata, alladata, datacertificazione);
		}
	}
}
