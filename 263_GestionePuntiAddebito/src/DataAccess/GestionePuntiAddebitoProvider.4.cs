/*
 * Reads and writes charge-point data. It loads the annotation list, replaces the charges of an
 * order, checks whether a closed table session can be reopened, and inserts or updates a session
 * row. Each method opens its own LibreriaDBContext and disposes it before returning, so calls
 * share no database state. AggiornaAddebiti and AggiornaGestionePuntiAddebito write the
 * database-generated Ids back into the objects passed in, so the caller's items point at the
 * stored rows.
 */
using GestionePuntiAddebito.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;

namespace GestionePuntiAddebito.DataAccess
{
    public partial class GestionePuntiAddebitoProvider
	{
		/// <summary>
		/// Returns annotations with Modulo 6 and Tipo "PA", copying each one with its description
		/// in upper case; if no row matches, the list is empty.
		/// </summary>
		public ObservableCollection<Annotazioni> CaricaAnnotazioni()
		{
			ObservableCollection<Annotazioni> TListaAnnotazioni = new ObservableCollection<Annotazioni>();
			Annotazioni TAnnotazioni;
			using (LibreriaDBContext DNROC = new())
			{
				// The filter runs in the database, and the rows are read while the context is
				// still open inside the using block.
				foreach (annotazioni annotazioni in DNROC.annotazioni.Where(z => z.Modulo == 6 && z.Tipo == "PA"))
				{
					TAnnotazioni = new Annotazioni();

					TAnnotazioni.Id = annotazioni.Id;
					TAnnotazioni.Descrizione = annotazioni.Descrizione.ToUpper();
					TAnnotazioni.Valore = annotazioni.Valore;
					TListaAnnotazioni.Add(TAnnotazioni);
				}
			}
			return TListaAnnotazioni;
		}
		public void AggiornaAddebiti(ParametriGestione parametrigestionecorrente, ObservableCollection<Ordinato> listaordinato)
		{
			using (LibreriaDBContext DNROC = new())
			{

				// A restaurant table is replaced by bridator whole order number: every charge with this
				// session and order number is deleted, even ones absent from listaordinato. A
				// guest room only deletes the charges whose Id appears in the list.
				if (parametrigestionecorrente.swRistorante)
				{
					// This is an inner join with articoli, so a charge whose IdServizi matches no
					// article is not returned and is not deleted.
					var tordinato = from Taddebiti in DNROC.addebiti
									join Tart in DNROC.articoli on Taddebiti.IdServizi equals Tart.Id
									where Taddebiti.IdGestionePuntiAddebito == parametrigestionecorrente.GestionePuntiAddebitoCorrente.Id &&
									Taddebiti.Comanda == parametrigestionecorrente.NumeroComanda
									select new
									{
										addebiti = Taddebiti,
										addebitiannotazioni = DNROC.addebitiannotazioni.Where(z => z.IdAddebiti == Taddebiti.Id).ToList(),
										articolidescriz = Tart.Descrizione
									};

					// The query is read into a list before anything is removed, so the removals do
					// not change the rows being enumerated.
					foreach (var record in tordinato.ToList())
					{
						var addebitiannotazioni = record.addebitiannotazioni.ToList();

						foreach (var item in addebitiannotazioni)
							DNROC.addebitiannotazioni.Remove(item);

						// For example, order 12, charge 345 and quantity 2 log "Cancellazione
						// comanda nr.12 addebito nr 345 inserito da …", followed by the date, the
						// description and "  qtà 2.00".
						string descrizione = "Cancellazione comanda nr." + record.addebiti.Comanda.ToString();
						descrizione += " addebito nr " + record.addebiti.Id.ToString();
						descrizione += " inserito da " + record.addebiti.Utente;
						descrizione += " del " + record.addebiti.DataAddebito.Value.ToShortDateString();
						if (string.IsNullOrEmpty(record.addebiti.DescrizioneVariabile))
							descrizione += " " + record.articolidescriz;
						else
							descrizione += " " + record.addebiti.DescrizioneVariabile;
						// The format "######.00" always prints two decimals but no leading zero,
						// so 0.5 prints as ".50".
						descrizione += "  qtà " + record.addebiti.Quantita.ToString("######.00").Trim();
						Varie.RegistraLogOperazione("comande", descrizione);

						// Removals here are only tracked; they reach the database with the first
						// SaveChanges in the insert loop below.
						DNROC.addebiti.Remove(record.addebiti);
					}
				}
				else
				{
					// A listed item whose Id matches no stored charge is skipped; for example, a
					// new item with Id 0.
					foreach (var record in listaordinato)
					{
						var tordinato = from Taddebiti in DNROC.addebiti
										where Taddebiti.Id == record.Id
										select new
										{
											addebiti = Taddebiti,
											addebitiannotazioni = DNROC.addebitiannotazioni.Where(z => z.IdAddebiti == Taddebiti.Id).ToList()
										};

						var trecord = tordinato.FirstOrDefault();

						if (trecord != null)
						{

							foreach (var item in trecord.addebitiannotazioni)
								DNROC.addebitiannotazioni.Remove(item);

							DNROC.addebiti.Remove(trecord.addebiti);
						}
					}
				}

				// Every listed item is inserted again as a new charge of type "C", even one whose
				// old row was deleted above.
				foreach (var record in listaordinato)
				{
					addebiti addebiti = new()
					{
						Addebito = "C"
					};
					// A guest-room charge goes to the room occupant if one is set, otherwise to
					// the current entity. A restaurant charge is tied to the order number.
					if (!parametrigestionecorrente.swRistorante)
					{
						if (parametrigestionecorrente.OspiteCamera != null)
							addebiti.IdPrenotazioniComponenti = parametrigestionecorrente.OspiteCamera.Id;
						else
						{
							addebiti.IdPrenotazioniComponenti = parametrigestionecorrente.EntitaCorrente.Id;
							if (parametrigestionecorrente.EntitaCorrente.swEscludiProduzione == true)
								addebiti.swEscludiProduzione = true;
						}
						addebiti.Buono = parametrigestionecorrente.NumeroBuono.ToString();
					}
					else
					{
						addebiti.Comanda = parametrigestionecorrente.NumeroComanda;
					}
					addebiti.IdServizi = record.Servizio.IdServizio;
					addebiti.IdReparto = parametrigestionecorrente.RepartoCorrente.Id;
					addebiti.Utente = InfoGlobali.CodiceUtente;
					addebiti.DataOraRegistrazione = DateTime.Now;
					addebiti.DataAddebito = parametrigestionecorrente.DataLavoro;
					addebiti.DataErogazione = parametrigestionecorrente.DataLavoro;
					addebiti.Quantita = record.Quantita;
					addebiti.Valore = record.Prezzo;
					addebiti.Sconto = record.Sconto;
					addebiti.ScontoEvidenziato = record.ScontoEvidenziato;
					addebiti.IdGestionePuntiAddebito = parametrigestionecorrente.GestionePuntiAddebitoCorrente.Id;
					addebiti.swComandaSepara = record.swSepara;
					addebiti.GPATipo = record.Servizio.Tipo;

					if (!string.IsNullOrEmpty(record.Servizio.DescrizioneVariabileServizio))
						addebiti.DescrizioneVariabile = record.Servizio.DescrizioneVariabileServizio;

					// A card with Id 0 counts the same as having no card.
					if (parametrigestionecorrente.CartaAddebito != null)
						if (parametrigestionecorrente.CartaAddebito.Id != 0)
							addebiti.IdCarteAddebito = parametrigestionecorrente.CartaAddebito.Id;

					addebiti.ComandaOrdine = record.ComandaOrdine;
					addebiti.swComandaSegue = record.swComandaSegue;
					DNROC.addebiti.Add(addebiti);

					if (record.ListaAddebitiAnnotazioni != null)
					{
						foreach (Addebitiannotazioni taddebiti in record.ListaAddebitiAnnotazioni)
						{
							// IdAddebiti is read before the charge is saved. Adding the annotation
							// to the charge's collection below is what ties the two rows together
							// when saving.
							Libreria.Model.addebitiannotazioni addebitiannotazioni = new()
							{
								IdAddebiti = addebiti.Id,
								IdAnnotazioni = taddebiti.IdAnnotazioni,
								Quantita = taddebiti.Quantita,
								Valore = taddebiti.Valore,
								Tipo = taddebiti.Tipo
							};
							// Only annotations of type "I" keep their free-text description.
							if (addebitiannotazioni.Tipo == "I")
								addebitiannotazioni.DescrizioneVariabile = taddebiti.Descrizione;

							addebiti.addebitiannotazioni.Add(addebitiannotazioni);
						}
					}
					// Saving once per item makes the generated Id available, and it is written
					// back into record.Id. A later guest-room call can then find and delete this
					// charge by that Id.
					DNROC.SaveChanges();
					record.Id = addebiti.Id;
				}
			}
		}
        /// <summary>
        /// Returns the Id of that day's session for the charge point when it is closed ("C"), has
        /// no IdCassa, and has at least one charge with no guest reference. In every other case it
        /// returns 0.
        /// </summary>
        public int GestionePuntiAddebitoVerificaRiaperturaTavolo(int idpuntiaddebito, DateTime dataregistrazione)
        {
            int result = 0;
			using (LibreriaDBContext DNROC = new())
			{
                // The date is compared by year, month and day, so the time of day is ignored.
                var trg = DNROC.gestionepuntiaddebito.Where(z =>
                                                z.DataRegistrazione.Year== dataregistrazione.Year && 
                                                z.DataRegistrazione.Month == dataregistrazione.Month &&
                                                z.DataRegistrazione.Day == dataregistrazione.Day &&
                                                z.IdPuntiAddebito == idpuntiaddebito).ToList();
                if (trg.Count == 0) return result;
                // The count was checked above, so this is the last row in the order the query
                // returned them, never null.
                var record = trg.LastOrDefault();
                if (record.Stato == "C" && record.IdCassa == null)
                {
                    var ordinato = DNROC.addebiti.Where(z=> z.IdGestionePuntiAddebito == record.Id && z.IdPrenotazioniComponenti == null).ToList();
                    if (ordinato.Count > 0) result = record.Id;
                }
            }
            return result;
		}
		/// <summary>
		/// Updates the session row with the same Id, or inserts a new one.
		/// </summary>
		public void AggiornaGestionePuntiAddebito(Model.GestionePuntiAddebito TGestionePuntiAddebito)
		{
			using (LibreriaDBContext DNROC = new())
			{
				var tgestionepuntiaddebito = DNROC.gestionepuntiaddebito.Where(z => z.Id == TGestionePuntiAddebito.Id).FirstOrDefault();
				// When no row with this Id is found, including Id 0, a new session row is
				// inserted, and bridator generated Id is copied back after saving.
				if (tgestionepuntiaddebito == null)
				{
					tgestionepuntiaddebito = new Libreria.Model.gestionepuntiaddebito();
					DNROC.gestionepuntiaddebito.Add(tgestionepuntiaddebito);
				}

				GestioneDB.CopiaProprieta(TGestionePuntiAddebito, tgestionepuntiaddebito);

				// This is set after the property copy, so the waiter's Id is the value that gets
				// stored.
				if (TGestionePuntiAddebito.Cameriere != null)
					tgestionepuntiaddebito.IdCameriere = TGestionePuntiAddebito.Cameriere.Id;

				DNROC.SaveChanges();
				// The Id is copied back so that a newly inserted session carries its generated Id.
				TGestionePuntiAddebito.Id = tgestionepuntiaddebito.Id;
			}
		}
	}
}
