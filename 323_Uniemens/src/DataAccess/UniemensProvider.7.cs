using Libreria;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria.DataContext;
using System.Data;
using System.Windows;
using Microsoft.EntityFrameworkCore;
using Uniemens.Model;
using System.Text.RegularExpressions;

namespace Uniemens.DataAccess
{
	public partial class UniemensProvider
	{

		#region Codice comune




		/// <summary>
		/// Turns the payroll codes for qualification, working time and hiring type into report
		/// codes. The steps rely on their order: later rules overwrite earlier ones, and the
		/// apprentice flag is taken before Qualifica1 is rewritten.
		/// </summary>
		private void FormaQualifica(Uniemensdipendenti record)
		{
			Boolean swapprendista;

			// QUALIFICA1

			swapprendista = swApprendista(record);

			// A and B are kept as they are. Codes not listed are also left unchanged.
			if (record.Qualifica1 != "A" && record.Qualifica1 != "B")
			{
				switch (record.Qualifica1)
				{
					case "O":	// Impiegato
					case "V":	// Quadro
						record.Qualifica1 = "1";
						break;
					case "Y":	// Quadro Intermedio
					case "X":	// Quadro Superiore
						record.Qualifica1 = "2";
						break;
					case "D":	// Dirigente
						record.Qualifica1 = "3";
						break;
					case "C":	// Conducente
						record.Qualifica1 = "Q";
						break;
					case "P":	// Professionisti di studio o centro elab.
						record.Qualifica1 = "5";
						break;
					case "T":	// Professionisti di altri rami di attività
						record.Qualifica1 = "4";
						break;
					case "Z":
						record.Qualifica1 = "7";
						break;
				}
			}


			// QUALIFICA2

			record.Qualifica2 = "F";	// Tempo pieno

			// Tempo Parziale le ore di default vengono impostate solo nella Gestione degli Adempimenti. Vanno impostate solo se vengono scritte le OrePartTime, altrimenti resta F.
			if(!FunzioniNumeriche.IsNullOrZero(record.OrePartTime) )
			{
				// For contribution types G0 and H0 the value stays F even when part-time hours are
				// set.
				if (record.TipoContribuzione != "G0" && record.TipoContribuzione != "H0")
				{
					record.Qualifica2 = record.TipoPartTime;
					// P is used when no part-time type is given.
					if (string.IsNullOrEmpty(record.Qualifica2)) record.Qualifica2 = "P";
				}
			}

			// QUALIFICA3

			record.Qualifica3 = record.TipoAssunzione;


			// 53: Articolo 23 Legge 67/88 - 54: Art. 13 Legge 153/69 - Aziende editoriali - 65: Articolo 85, Legge 388/2000, operatori di vendita a domicilio - 76: D.Lgs. 81/2000 - Art. 11, DL 108/97
			if (swapprendista) 
			{ 
				if(record.Qualifica3 == "D") // Determinato: corregge in Indeterminato
				{
					record.Qualifica3 = "I"; 
				}
			}

			// An empty type becomes "00" so the switch and the Regex below never get null.
			if (string.IsNullOrEmpty(record.TipoContribuzione)) record.TipoContribuzione = "00";

			switch (record.TipoContribuzione)
			{
				case "53":
				case "54":
				case "65":
				case "76":
					if (record.Qualifica3 == "I") record.Qualifica3 = "D";
					break;
			}

			// This matches any uppercase letter A to F anywhere in the code, so "J6" does not
			// match but "D0" does.
			if (Regex.IsMatch(record.TipoContribuzione, "[A-F]"))
				if (record.Qualifica3 == "I") record.Qualifica3 = "D";

			if (record.TipologiaUnilav == "A.02.00") record.Qualifica3 = "D";

			if(record.TipologiaUnilav == "A.02.01") record.Qualifica3 = "D";

			// GESTIONE APPRENDISTI, OLTRE IL DATO E' INDIPENDENTE DAL CONTRATTO DI ORIGINE
			if (record.Qualifica1 == "5")
			{
				record.Qualifica3 = "I"; // La tipologia di contribuzione fornisce il dato dell'assunzione a tempo Determinato

				// Nel 2013 il campo Tipo Contribuzione è stato depurato dalle parti aggiuntive
				if(record.Anno > 2012)
				{
					record.TipoContribuzione = "J"; // 8h/gg

					if (record.swFondoMinatori == true) record.TipoContribuzione = "K"; // 8h/gg apprendisti minatori

					if (record.TipoApprendistato == "D") record.TipoContribuzione = "D";

					// Example: type D with rate "6" gives "D6". With an empty rate, only the
					// letter is left.
					record.TipoContribuzione += record.TipoAlqApprendista;
				}
				else // Nel 2012 vecchie codifiche di Contribuzioni ASPI, Mini ASPI, GIS
				{
					if(record.TipoAlqApprendista == "6")
						record.TipoContribuzione = "J6";
					else
						record.TipoContribuzione = (string.IsNullOrEmpty(record.TipoApprendistato) ? "D" : record.TipoApprendistato) + (string.IsNullOrEmpty(record.TipoAlqApprendista) ? "0" : record.TipoAlqApprendista);
				}
			}

			// From 2013, a D hiring with Unilav A.02.01 becomes A. A non-empty seasonal type then
			// overrides this with any value. Before 2013, or when the hiring is not D, only S and
			// G are copied.
			if (record.Anno >= 2013 && record.Qualifica3 == "D")
			{
				if(record.TipologiaUnilav == "A.02.01") record.Qualifica3 = "A";

				if (!string.IsNullOrEmpty(record.TipoStagionali))
					record.Qualifica3 = record.TipoStagionali;
			}
			else
			{
				if (record.TipoStagionali == "S" || record.TipoStagionali == "G")	// Stagionale o Mesi Vacanze Estive
					record.Qualifica3 = record.TipoStagionali;
			}
		}

		/// <summary>
		/// True for both payroll and report codes: 4 and 5 are the report codes that T and P map
		/// to.
		/// </summary>
		private bool swApprendista(Uniemensdipendenti record)
		{
			bool swapprendista = false;

			switch(record.Qualifica1)
			{
				case "4":
				case "5":
				case "P":
				case "T":
					swapprendista = true;
					break;
			}
			return swapprendista;
		}

		#endregion Codice comune


		#region Uniemens-Enpals

		/// <summary>
		/// Aggiorna le possibili variazione interscambiali fra le liste anagrafica e quella Enpals
		/// </summary>
		internal ObservableCollection<Uniemensenpals> GetDatiEnpals(int idaziendaaenti, int AnnoCorrente, int MeseCorrente)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				ObservableCollection<Uniemensenpals> LUniemensenpals = new ObservableCollection<Uniemensenpals>();

				// Each row is copied into a new object and given name data, then the list is
				// sorted by Dipendente. An employee with no personal record has a null Dipendente.
				foreach (var record in dbu.uniemensenpals.Where(x => x.IdAziendaEnti == idaziendaaenti && x.Anno == AnnoCorrente && x.Mese == MeseCorrente))
				{
					Uniemensenpals TUniemensenpals = new Uniemensenpals();
					GestioneDB.CopiaProprieta(record, TUniemensenpals);
					caricadatidipendenteenpals(TUniemensenpals);
					LUniemensenpals.Add(TUniemensenpals);
				}
				
				return new ObservableCollection<Uniemensenpals>(LUniemensenpals.OrderBy(x => x.Dipendente));
			}
		}

		private void caricadatidipendenteenpals(Uniemensenpals item)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				// Uses the first personal record with the same tax code. If none is found, the
				// names are left as they are.
				anagrafica dati = dbu.anagrafica.FirstOrDefault(x => x.CodiceFiscale == item.CodiceFiscale);
				if (dati != null)
				{
					item.Dipendente = dati.RagionprineVane;
					item.Nome = dati.Nome;
					item.Cognome = dati.Cognome;
				}
				
			}
		}


		public ObservableCollection<Uniemensenpalsdettaglio> GetDettaglioEnpals(int idtestata)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				ObservableCollection<Uniemensenpalsdettaglio> LUniemensenpals = new ObservableCollection<Uniemensenpalsdettaglio>();

				foreach (var record in dbu.uniemensenpalsdettaglio.Where(x => x.IdTestata == idtestata))
				{
					Uniemensenpalsdettaglio TUniemensenpals = new Uniemensenpalsdettaglio();
					GestioneDB.CopiaProprieta(record, TUniemensenpals);
					LUniemensenpals.Add(TUniemensenpals);
				}

				return LUniemensenpals;
			}
		}

		/// <summary>
		/// Aggiornamento singolo dettaglio Uniemens Enpals
		/// </summary>
		internal void AggiornaDettaglioEnpals(Uniemensenpalsdettaglio DettaglioEnpalsCorrente)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var record = dbu.uniemensenpalsdettaglio.FirstOrDefault(x => x.Id == DettaglioEnpalsCorrente.Id);
				if (record == null)
				{
					record = new uniemensenpalsdettaglio();
					dbu.uniemensenpalsdettaglio.Add(record);
				}
				GestioneDB.CopiaProprieta(DettaglioEnpalsCorrente, record);
				GestioneDB.Salvadati(dbu);
			}
		}


		/// <summary>
		/// Removes one detail row. When it was the last row for bridator header, the header is removed
		/// as well.
		/// </summary>
		internal void CancellaUniemensEnpals(Uniemensenpalsdettaglio DettaglioEnpalsCorrente)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var record = dbu.uniemensenpalsdettaglio.FirstOrDefault(x => x.Id == DettaglioEnpalsCorrente.Id);

				if(record != null)
				{
					int idtestata = record.IdTestata;

					dbu.Remove(record);
					GestioneDB.Salvadati(dbu);

					// Controllo per rimuovere testata se non ci sono più figli
					ObservableCollection<uniemensenpalsdettaglio> ListaUniemens = new ObservableCollection<uniemensenpalsdettaglio>(dbu.uniemensenpalsdettaglio.Where(enpalsdettagli => enpalsdettagli.IdTestata == idtestata));
					if (ListaUniemens == null || ListaUniemens.Count == 0)
					{
						// Calls the int overload, which opens bridator own context.
						CancellaUniemensEnpals(idtestata);
					}
				}
			}
		}
		internal void CancellaUniemensEnpals(int idtestata)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var record = dbu.uniemensenpals.FirstOrDefault(x => x.Id == idtestata);
				if (record != null)
				{
					dbu.Remove(record);
					GestioneDB.Salvadati(dbu);
				}
			}
		}
		#endregion


		#region Gestione UniemensCIG


		public ObservableCollection<Uniemenscigazienda> GetUniemensCIGAzienda(int iduniemensazienda)
		{
				return CaricaUniemensCIGAzienda(iduniemensazienda);
		}

		public void AggiornaUniemensAziendaCIG(Uniemenscigazienda TUniemenscigazienda)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var accantonamentocigazienda = dbu.uniemenscigazienda.Where(z => z.Id == TUniemenscigazienda.Id).FirstOrDefault();
				if (accantonamentocigazienda == null)
				{
					accantonamentocigazienda = new Libreria.Model.uniemenscigazienda();
					dbu.uniemenscigazienda.Add(accantonamentocigazienda);
				}
				GestioneDB.CopiaProprieta(TUniemenscigazienda, accantonamentocigazienda);
				dbu.SaveChanges();
				// Sends the key back to the caller, so a new record gets bridator generated Id.
				TUniemenscigazienda.Id = accantonamentocigazienda.Id;
			}
		}

		public void CancellaUniemensAziendaCIG(Uniemenscigazienda TUniemenscigazienda)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				// Linked tags are marked for removal before the company record. They are saved
				// only when the company record exists. If it does not exist, the tags are not
				// removed.
				var tag = dbu.uniemenstag.Where(z => z.IdUniemensCIGAzienda == TUniemenscigazienda.Id).ToList();
				foreach (var item in tag)
					dbu.Remove(item);

				var CIGAzienda = dbu.uniemenscigazienda.Where(z => z.Id ==  TUniemenscigazienda.Id).FirstOrDefault();
				if (CIGAzienda != null)
				{
					dbu.Remove(CIGAzienda);
					dbu.SaveChanges();
				}
			}
		}

		// Recupero degli id delle aziende attività
		private ObservableCollection<int> GetAziendeAttivita(int idaziendaente)
		{
			ObservableCollection<int> LIdAziendeAttivita = new ObservableCollection<int>();
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				// The filter runs on the projection but is still translated to a database query.
				var query = dbu.aziendeattivitaenti.Select( c => new { c.IdAttivita, c.IdAziendeEnti }).Where(z => z.IdAziendeEnti == idaziendaente);
				
				foreach (var record in query)
					LIdAziendeAttivita.Add(record.IdAttivita);


			}
			return LIdAziendeAttivita;
		}


		// Ora recupero di tutti i riferimenti all'aziende attività in capo all'azienda.
		public ObservableCollection<int> CaricaAziendeAttivita(int idaziendaente)
		{
			return GetAziendeAttivita(idaziendaente);
		}



		public ObservableCollection<Uniemensdipendenti> CaricaDipendentiCorrezioni(int idazienda)
		{
			// Clears and refills the shared LUniemensdipendenti field, so earlier contents are
			// lost. The result returned is a new sorted copy.
			LUniemensdipendenti.Clear();
			Uniemensdipendenti TUniemensdipendenti;

			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				// Include is needed because the loop reads anagrafica on every relation.
				foreach (var dipendente in dbu.rapportilavoro.Include("anagrafica").Where(z => z.IdAzienda ==  idazienda))
				{
					TUniemensdipendenti = new Uniemensdipendenti();
					TUniemensdipendenti.NomeDipendente = dipendente.anagrafica.RagionprineVane;
					TUniemensdipendenti.Cognome = dipendente.anagrafica.Cognome;
					TUniemensdipendenti.Nome = dipendente.anagrafica.Nome;
					TUniemensdipendenti.CodiceFiscale = dipendente.anagrafica.CodiceFiscale;
					TUniemensdipendenti.DataAssunzione = dipendente.DataAssunzione;
					TUniemensdipendenti.DataCessazione = dipendente.DataLicenziamento;
					LUniemensdipendenti.Add(TUniemensdipendenti);
				}
			}

			ObservableCollection<Uniemensdipendenti> LUniemensdipendentiCorrezioni = new ObservableCollection<Uniemensdipendenti>(LUniemensdipendenti.OrderBy(z => z.NomeDipendente).ThenBy(z => z.DataAssunzione));
			return LUniemensdipendentiCorrezioni;
		}

		#region Sindacati
		/// <summary>
		/// sindacati di competenza aziendale
		/// </summary>
		public ObservableCollection<Uniemenssindacati> GetUniemensSindacati(int idazienda)
		{
			ObservableCollection<Uniemenssindacati> LUniemensSindacati = new ObservableCollection<Uniemenssindacati>();
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				foreach (var record in dbu.uniemenssindacati.Where( z => z.IdUniemensAzienda == idazienda))
				{
					Uniemenssindacati TUniemenssindacati = new Uniemenssindacati();
					GestioneDB.CopiaProprieta(record, TUniemenssindacati);
					LUniemensSindacati.Add(TUniemenssindacati);
				}
			}

			return LUniemensSindacati;
		}


		public void AggiornaUniemensSindacato(Uniemenssindacati TUniemensSindacati)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var uniemenssindacati = dbu.uniemenssindacati.Where(z => z.Id == TUniemensSindacati.Id).FirstOrDefault();
				if (uniemenssindacati == null)
				{
					uniemenssindacati = new Libreria.Model.uniemenssindacati();
					dbu.uniemenssindacati.Add(uniemenssindacati);
				}
				GestioneDB.CopiaProprieta(TUniemensSindacati, uniemenssindacati);
				dbu.SaveChanges();
				// Sends the key back to the caller, so a new record gets bridator generated Id.
				TUniemensSindacati.Id = uniemenssindacati.Id;
			}
		}

		public void CancellaUniemensSindacato(Uniemenssindacati TUniemensSindacati)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var uniemenssindacato = dbu.uniemenssindacati.Where(z => z.Id ==  TUniemensSindacati.Id).FirstOrDefault();
				if (uniemenssindacato != null)
				{
					dbu.Remove(uniemenssindacato);
					dbu.SaveChanges();
				}
			}
		}
		#endregion

		#region Uniemens Info Agg

		public ObservableCollection<Uniemensinfoagg> GetUniemensdipInfoAgg(int iduniemensdipendenti)
		{
			ObservableCollection<Uniemensinfoagg> LUniemensinfoagg = new ObservableCollection<Uniemensinfoagg>();
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				foreach (var record in dbu.uniemensinfoagg.Where( z => z.IdUniemensDipendenti == iduniemensdipendenti))
				{
					Uniemensinfoagg TUniemensinfoagg = new Uniemensinfoagg();
					GestioneDB.CopiaProprieta(record, TUniemensinfoagg);
					LUniemensinfoagg.Add(TUniemensinfoagg);
				}
			}

			return LUniemensinfoagg;
		}

		public void AggiornaUniemensdipInfoAgg(Uniemensinfoagg TUniemensinfoagg)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var uniemensinfoagg = dbu.uniemensinfoagg.Where(z => z.Id == TUniemensinfoagg.Id).FirstOrDefault();
				if (uniemensinfoagg == null)
				{
					uniemensinfoagg = new Libreria.Model.uniemensinfoagg();
					dbu.uniemensinfoagg.Add(uniemensinfoagg);
				}

				// Se c'è un permesso di allatamento (L021) c'è bisogno di gestirlo anche in ORE (0036) TAG2180020501. Qui viene sottratto dal tag parallelo l'importo precedente
				if (uniemensinfoagg.CodiceCausale == "0036" || uniemensinfoagg.CodiceCausale == "L021")
				{
					var codicecausale = uniemensinfoagg.CodiceCausale;
					// Removes this record's stored amount from the matching tag before the new
					// values are copied in, so the later add leaves the tag equal to the old total
					// minus the old amount plus the new one. Example: tag 10, stored 4, new 6
					// gives 10 - 4 + 6 = 12.
					var uniemenstag = dbu.uniemenstag.Where(z => z.IdUniemensdipendenti == uniemensinfoagg.IdUniemensDipendenti && z.Causale == codicecausale).FirstOrDefault();
					if (uniemenstag != null)
					{
						uniemenstag.Importo -= uniemensinfoagg.Importo;
					}
					dbu.SaveChanges();
				}

				// The copy must come after the subtraction, which reads the stored cause and
				// amount, and before the add, which reads the new cause. If the cause changes, the
				// old tag loses the amount and the new cause's tag gains it.
				GestioneDB.CopiaProprieta(TUniemensinfoagg, uniemensinfoagg);
				dbu.SaveChanges();

				// Se c'è un permesso di allatamento (L021) c'è bisogno di gestirlo anche in ORE (0036) TAG2180020501. Qui viene sommato il tag parallelo
				if (uniemensinfoagg.CodiceCausale == "0036" || uniemensinfoagg.CodiceCausale == "L021")
				{
					var codicecausale = uniemensinfoagg.CodiceCausale;
					var uniemenstag = dbu.uniemenstag.Where(z => z.IdUniemensdipendenti == uniemensinfoagg.IdUniemensDipendenti && z.Causale == codicecausale).FirstOrDefault();
					if(uniemenstag == null)
					{
						// With no tag yet for this employee and cause, a type 16 tag is created at
						// zero so the add below starts from nothing.
						uniemenstag = new uniemenstag();
						uniemenstag.IdUniemensdipendenti = TUniemensinfoagg.IdUniemensDipendenti;
						uniemenstag.Tipo = 16;
						uniemenstag.Causale = codicecausale;
						uniemenstag.Importo = 0;
						dbu.uniemenstag.Add(uniemenstag);
					}

					uniemenstag.Importo += TUniemensinfoagg.Importo;
					dbu.SaveChanges();
				}

				TUniemensinfoagg.Id = uniemensinfoagg.Id;
			}
		}

		public void CancellaUniemensdipInfoAgg(Uniemensinfoagg TUniemensinfoagg)
		{
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				var uniemensinfoagg = dbu.uniemensinfoagg.Where(z => z.Id ==  TUniemensinfoagg.Id).FirstOrDefault();
				if (uniemensinfoagg != null)
				{
					dbu.Remove(uniemensinfoagg);
					dbu.SaveChanges();
					// Il tag viene recuperato solo se esiste il parallelo e il permesso di allattamento, lo stesso nella table info agg
					if (uniemensinfoagg.CodiceCausale == "0035" || uniemensinfoagg.CodiceCausale == "0036" ||  uniemensinfoagg.CodiceCausale == "L035" || uniemensinfoagg.CodiceCausale == "F111" || uniemensinfoagg.CodiceCausale == "L021")
					{
						// The entity was removed but bridator values can still be read in memory, so
						// the cause and amount are taken from it after the save.
						var tag = dbu.uniemenstag.Where(z => z.IdUniemensdipendenti == uniemensinfoagg.IdUniemensDipendenti && z.Causale == uniemensinfoagg.CodiceCausale).FirstOrDefault();
						if (tag != null)
						{
							// When the tag holds exactly this record's amount, the tag is removed;
							// otherwise only this record's share is taken off. Example: tag 12,
							// record 6 leaves 6.
							if (tag.Importo == uniemensinfoagg.Importo) // Posso cancellare il tag
								dbu.Remove(tag);
							else
								tag.Importo -= uniemensinfoagg.Importo;


							dbu.SaveChanges();
						}
					}
				}
			}
		}

		#endregion


		/// <summary>
		/// Carica le presenze Codici
		/// </summary>
		internal List<presenzecodici> CaricaPresenzeCodici()
		{
			List<presenzecodici> presenzecodici = new List<presenzecodici>();
			using (LibreriaDBContext dbu = new LibreriaDBContext())
			{
				presenzecodici = dbu.presenzecodici.ToList();
			}
			return presenzecodici;
		}

		#endregion
	}
}
