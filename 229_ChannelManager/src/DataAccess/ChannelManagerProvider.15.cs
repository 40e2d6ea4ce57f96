/*
 * Imports ParityRate channel-manager reservations into the hotel database and cancels them again.
 * SalvaPrenotazioneParityRate checks the reservation and creates the guest record. It finds or
 * creates the agency from the remapped portal id, then builds a booking header and, for each room,
 * a detail row, a room-type link, charges derived from daily prices and optional discount or
 * cleaning rows. All of these go into one LibreriaDBContext and are written by a single
 * GestioneDB.Salvadati call. Only a successful save sets swnuoveoperazioni and records history
 * through SalvaStorico. CancellaPrenotazioneParityRate finds the active booking by channel id,
 * refuses when it is locked, and marks it cancelled.
 */
using System;
using System.Linq;
using System.Data.SqlClient;
using ChannelManager.Model;
using System.Xml.Serialization;
using System.ComponentModel;
using System.Threading;
using System.Collections.Generic;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using ChannelManager.Model.ParityRate;

namespace ChannelManager.DataAccess {
	public partial class ChannelManagerProvider {
		/// <summary>
		/// Returns a readable log instead of throwing for rejected reservations. Each of the three
		/// early rejections returns a single message without saving anything. swnuoveoperazioni is
		/// set to true only after a successful save and is never reset to false here.
		/// </summary>
		internal string SalvaPrenotazioneParityRate(ChannelManager.Model.ParityRate.Reservation reservation,int idstruttura,ref bool swnuoveoperazioni) {
			string voucher=reservation.Id;
			// For portal 257 the voucher is the id up to its last '/', so "ABC123/2" gives
			// "ABC123". The full id is still kept in resid for duplicate lookups and for
			// IdChannelManager.
			if (reservation.PortalId==257) voucher=reservation.Id.Substring(0,reservation.Id.LastIndexOf('/'));			
			string resid = reservation.Id.ToString();			
			System.Text.StringBuilder sb = new System.Text.StringBuilder();
			bool trovato = false;
			using (LibreriaDBContext d = new LibreriaDBContext()) {
				foreach (ChannelManager.Model.ParityRate.Room v in reservation.Rooms) {
					// A reservation is accepted when at least one room carries a non-empty Id.
					if (v.Id != string.Empty) {
						trovato = true;
						break;
					}
				}
				if (trovato == false) {
					return "Prenotazione nr. " + voucher + " non inserita perchè senza tipologie";
				}
				// Only bookings in state "CO" or "CK" count as duplicates, so a booking with the
				// same id in any other state does not block the import.
				prenotazioni trovapre = d.prenotazioni.FirstOrDefault(x => x.IdChannelManager == resid && (x.Stato  =="CO" || x.Stato=="CK"));				
				if (trovapre != null) {
					return "Prenotazione nr. " + voucher + " non inserita perchè già presente in archivio" + System.Environment.NewLine;					
				}
				// Compares dates only, so a check-in falling today is accepted.
				if (reservation.Checkin.Date<System.DateTime.Now.Date) {
					return "Prenotazione nr. "+voucher+" non inserita perchè chechin in data precedente a quella odierna ("+reservation.Checkin.ToString()+")";
				}
				anagrafica ana = new anagrafica();
				ana.Nome = FunzioniStringhe.PadRight(reservation.FirstName,20).Trim();
				ana.Cognome = FunzioniStringhe.PadRight(reservation.LastName,20).Trim();
				ana.TipoSoggetto = "09";
				// The surname-first name is also stored upper-cased as the booking description
				// further down.
				ana.RagionprineVane = ana.Cognome+" "+ana.Nome;
				if (!string.IsNullOrEmpty(reservation.Address)) {
					ana.IndirizzoLegale = FunzioniStringhe.PadRight(reservation.Address,35).Trim();
					ana.LocalitaLegale = FunzioniStringhe.PadRight(reservation.City,35).Trim();
				}
				if (!string.IsNullOrEmpty(reservation.Email)) ana.IndirizzoEmail=reservation.Email;
				// The same card data is copied again to the booking further down with identical
				// parsing, so a change to one block must be repeated in the other. The card number
				// is cut to its first 16 characters.
				if (reservation.CcData!=null) {
					ana.CCCvv = reservation.CcData.CcCode;
					ana.CCIntestatario = FunzioniStringhe.PadRight(reservation.CcData.CcHolder,40);
					ana.CCNumero = reservation.CcData.CcNumber;
					if (ana.CCNumero.Length > 16) ana.CCNumero = ana.CCNumero.Substring(0,16);
					try {
						// With a '/', "08/2027" gives month 8 and year 2027. Without one, the
						// month is the first two characters and the year the four characters from
						// index 3, so "08-2027" also gives 8 and 2027. Any parse failure leaves
						// both fields null and logs a line, and the import continues.
						if (reservation.CcData.CcExpireDate.Contains("/")) {
							string[] par1 = reservation.CcData.CcExpireDate.Split('/');
							ana.CCScadenzaMese = byte.Parse(par1[0]);
							ana.CCScadenzaAnno = short.Parse(par1[1]);
						} else {
							ana.CCScadenzaMese = byte.Parse(reservation.CcData.CcExpireDate.Substring(0,2));
							ana.CCScadenzaAnno = short.Parse(reservation.CcData.CcExpireDate.Substring(3,4));
						}
					} catch (Exception) {
						sb.AppendLine("Impossibile determinare la scadenza della carta di credito prenotazione "+voucher);
						ana.CCScadenzaMese = null;
						ana.CCScadenzaAnno = null;
					}
				}
				// The guest is only tracked here; it is written together with everything else by
				// the final save.
				d.anagrafica.Add(ana);
				clifor trovacli = null;
				// compcodeint starts as the portal id and becomes the agency key used for the
				// clifor lookup. The remapped value also drives the price reductions and the
				// virtual-card branch later on.
				var compcodeint = reservation.PortalId;
				// Under licence "1086" several portal ids collapse onto a few agency ids; for
				// example, portal 773 becomes 3 and portal 63 becomes 4.
				if (InfoGlobali.LicenzaUso == "1086") {
					switch(compcodeint) {
						case 71:
						case 180:
						case 353:
						case 707:
						case 708:
						case 709:
						case 723:
						case 9071:
							compcodeint = 1;
							break;
						case 773:
						case 1043:
							compcodeint = 3;
							break;
						case 63:
							compcodeint = 4;
							break;
					}
					// These note checks run after the switch and in order, so a later match
					// overrides an earlier one. A note containing "Expedia Affiliate Network"
					// always ends at 9003. Notes must be non-null here, because Contains is called
					// on them.
					if (compcodeint == 2 && reservation.Notes.Contains(" Expedia Virtual Card")) compcodeint = 5;				
					if (reservation.Notes.Contains("Expedia Affiliate Network")) compcodeint = 9003;
					if (compcodeint == 9036 && reservation.Notes.Contains("BankTransfer")) compcodeint = 9071;
					if (InfoGlobali.LicenzaUso=="641" && reservation.Notes.Contains("EXPEDIA_COLLECT")) compcodeint = 9003;
				} else {
					if (compcodeint == 3 && reservation.Notes.Contains(" Expedia Virtual Card")) compcodeint = 9003;
					if (compcodeint == 71 && reservation.Notes.Contains("Virtual credit card")) compcodeint = 9071;				
					if (reservation.Notes.Contains("Expedia Affiliate Network")) compcodeint = 9003;
				}
				// When no agency has this key, a placeholder agency with a generic name is created
				// and logged.
				trovacli = d.clifor.FirstOrDefault(x => x.IdChannelManager==compcodeint);
				if (trovacli==null) {
					anagrafica anaagenzia=new anagrafica();
					anaagenzia.RagionprineVane = "Nuova Agenzia Channel Manager";
					anaagenzia.TipoSoggetto = "10";
					d.anagrafica.Add(anaagenzia);
					trovacli = new clifor();
					trovacli.anagrafica = anaagenzia;
					trovacli.IdChannelManager = compcodeint;
					trovacli.htlTipoCliente = 12971;
					// The new agency code is the current highest Codice plus one; First() throws
					// if the clifor table is empty.
					trovacli.Codice = d.clifor.OrderByDescending(x => x.Codice).First().Codice + 1;
					d.clifor.Add(trovacli);
					sb.AppendLine("Creata agenzia "+anaagenzia.RagionprineVane);
				}
				prenotazioni pre = new prenotazioni();
				pre.Progressivo = AssegnaProgressivo();
				pre.DataPrenotazione = reservation.Creation_date;
				pre.Descrizione = ana.RagionprineVane.ToUpper();
				pre.IdChannelManager = resid;
				pre.Voucher = voucher;
				pre.Stato = "CO";
				pre.anagrafica = ana;
				pre.DataInizio = reservation.Checkin;
				pre.DataFine = reservation.Checkout;
				pre.IdStrutturaRicettiva=idstruttura;
				pre.clifor = trovacli;
				// trovacli is non-null at this point, so the agency's defaults are copied:
				// commission only when it is non-zero, plus contract, channel and market when set.
				if (trovacli!=null) {
					if(trovacli.htlCommissione!=null && trovacli.htlCommissione!=0) pre.Commissione = trovacli.htlCommissione;
					if(trovacli.htlIdCtrHotel!=null) pre.IdCtrHotel = trovacli.htlIdCtrHotel;
					if(trovacli.htlCanale!=null) pre.IdCanale = trovacli.htlCanale;
					if(trovacli.htlMercato!=null) pre.IdMercato = trovacli.htlMercato;
				}
				pre.NoteGenerali = reservation.Notes;
				if (reservation.CcData!=null) {
					pre.CCCvv = reservation.CcData.CcCode;
					pre.CCIntestatario = FunzioniStringhe.PadRight(reservation.CcData.CcHolder,40);
					pre.CCNumero = reservation.CcData.CcNumber;
					if (pre.CCNumero.Length > 16) pre.CCNumero = pre.CCNumero.Substring(0,16);
					try {
						if (reservation.CcData.CcExpireDate.Contains("/")) {
							string[] par1 = reservation.CcData.CcExpireDate.Split('/');
							pre.CCScadenzaMese = byte.Parse(par1[0]);
							pre.CCScadenzaAnno = short.Parse(par1[1]);
						} else {
							pre.CCScadenzaMese = byte.Parse(reservation.CcData.CcExpireDate.Substring(0,2));
							pre.CCScadenzaAnno = short.Parse(reservation.CcData.CcExpireDate.Substring(3,4));
						}
					} catch (Exception) {
						sb.AppendLine("Impossibile determinare la scadenza della carta di credito prenotazione "+voucher);
						pre.CCScadenzaMese = null;
						pre.CCScadenzaAnno = null;
					}
				}				
				d.prenotazioni.Add(pre);
				// The rate is read from the first room only, and its article is used for every
				// room's charges. An empty RateId leaves it at 0. Under licence "1023", two
				// specific rate ids are remapped to 27801.
				int rateid = 0;
				if (!string.IsNullOrEmpty(reservation.Rooms.First().RateId)) rateid = int.Parse(reservation.Rooms.First().RateId);
				if(InfoGlobali.LicenzaUso=="1023" && rateid==27588 && reservation.PortalId==773) rateid=27801;
				if(InfoGlobali.LicenzaUso=="1023" && rateid==48708) rateid=27801;
				articoli artr = d.articoli.FirstOrDefault(x => x.IdChannelManager == rateid);
				// When no article matches, the first article that has any channel-manager id is
				// used, and a line is logged asking to check the arrangement.
				if (artr==null) {
					artr=d.articoli.FirstOrDefault(x => x.IdChannelManager != null);
					sb.AppendLine("Controllare arrangiamento prenotazione voucher nr. "+pre.Voucher);
				}
				// The same production department is attached to every charge.
				reparti rep = d.reparti.FirstOrDefault(x => x.TipoProduzione == 1);
				foreach(ChannelManager.Model.ParityRate.Room rstay in reservation.Rooms) {
					prenotazionidettaglio predet = new prenotazionidettaglio();
					d.Add(predet);
					predet.prenotazioni = pre;
					predet.DataArrivo = rstay.Checkin;
					predet.DataPartenza = rstay.Checkout;
					prenotazionitipologie prt = new prenotazionitipologie();
					d.Add(prt);
					// Every room Id must parse as an integer; the earlier check only guarantees
					// that one room has a non-empty Id.
					int idroom = int.Parse(rstay.Id);
					tipologierisorse tir = d.tipologierisorse.FirstOrDefault(x => x.IdChannelManager == idroom);
					// Specific room ids move the whole booking to another structure, overriding
					// idstruttura. Because pre is shared by all rooms, the last matching room in
					// the loop wins.
					if ((idroom==143590 || idroom==143591) && InfoGlobali.LicenzaUso=="641") pre.IdStrutturaRicettiva = 4;
					if (InfoGlobali.LicenzaUso=="1086") {
						if (idroom==131511 || idroom==131538) pre.IdStrutturaRicettiva = 1;
						if (idroom==138812) pre.IdStrutturaRicettiva = 2;
						if (idroom==80688 || idroom == 80689) pre.IdStrutturaRicettiva = 3;
						if (idroom==134692) pre.IdStrutturaRicettiva = 4;
						if (idroom==137744) pre.IdStrutturaRicettiva = 5;
						if (idroom==119991 || idroom == 70811 || idroom == 70618 || idroom == 104952) pre.IdStrutturaRicettiva = 6;
						if (idroom==119990 || idroom == 70810 || idroom == 70617 || idroom == 104954) pre.IdStrutturaRicettiva = 7;
						if (idroom==70615 || idroom == 70809) pre.IdStrutturaRicettiva = 8;
						if (idroom==119992 || idroom == 70812 || idroom == 70619 || idroom == 104953) pre.IdStrutturaRicettiva = 9;
						if (idroom==70807 || idroom == 70616) pre.IdStrutturaRicettiva = 1001;
						if (idroom==70808 || idroom == 70620) pre.IdStrutturaRicettiva = 1002;
						if (idroom==137745 || idroom == 137746 || idroom == 137747) pre.IdStrutturaRicettiva = 1003;
						if (idroom==138810) pre.IdStrutturaRicettiva = 1004;
					}
					// The fallback lookup passes the id as ten zero-padded digits, so 131511
					// becomes "0000131511". Only if that also fails is a new type "C" created from
					// the room description.
					if (tir==null) {
						tir = LeggiTipologiaParametri(idroom.ToString("0000000000"));
					}
					if (tir==null) {
						tir = new tipologierisorse();
						tir.Codice = FunzioniStringhe.PadRight(rstay.Description,10);
						tir.Descrizione = rstay.Description;
						tir.IdChannelManager = idroom;
						tir.Tipo = "C";
						d.Add(tir);
						sb.AppendLine("Creata tipologia "+tir.Codice);
					}
					predet.Descrizione = tir.Codice;
					prt.prenotazionidettaglio = predet;
					prt.tipologierisorse = tir;
					prt.Quantita = rstay.Quantity;
					prt.NumeroOspiti = rstay.Adults + rstay.Children;
					ctrhotel ctr = d.ctrhotel.FirstOrDefault(x => x.IdChannelManager != null);
					List<ChannelManager.Model.RateTiger.Addebititampone> listaaddebiti = new List<ChannelManager.Model.RateTiger.Addebititampone>();
					decimal? pricetemp = null;
					ChannelManager.Model.RateTiger.Addebititampone temp = new ChannelManager.Model.RateTiger.Addebititampone();
					bool addfisso = false;
					// The day-by-day path runs only when every DayPrice entry has a Day.
					// Consecutive days with the same price merge into one charge, so days 1–3 at
					// 100 and day 4 at 120 give two charges: 1–3 at 100 and 4–4 at 120. pricetemp
					// starts as null, so the first day always opens a charge. An empty DayPrice
					// list also takes this path and produces no charges.
					if (reservation.DayPrice.FirstOrDefault(x => x.Day==null) == null) {
						foreach(ChannelManager.Model.ParityRate.DayPrice daypri in reservation.DayPrice.Where(x => x.RoomId == rstay.Id).OrderBy(x => x.Day)) {
							var newprice = daypri.Price;
							if (newprice != pricetemp) {
								temp = new ChannelManager.Model.RateTiger.Addebititampone();
								temp.Inizio = daypri.Day.Value;
								temp.Fine = daypri.Day.Value;
								temp.Quantita = rstay.Quantity;
								temp.Importo = newprice;
								// The reduction is applied only when a new charge opens; merged
								// days share that amount. For example, 100 becomes 80 at 20
								// percent, or 78 at 22 percent.
								if (compcodeint==519 || compcodeint==1521) {
									temp.Importo = temp.Importo-(temp.Importo*0.20M);
								}
								if (InfoGlobali.LicenzaUso=="469" && compcodeint==193) {
									temp.Importo = temp.Importo-(temp.Importo*0.22M);
								}
								listaaddebiti.Add(temp);
								pricetemp = daypri.Price;
							} else {
								temp.Fine = daypri.Day.Value;
							}
						}
					} else {
						// When any day is missing, the first price for the room is used as its
						// total. Outside licence "469" it becomes one fixed charge of price ×
						// quantity from check-in to the night before check-out. Under "469" that
						// total is spread per night and rounded to 2 decimals: 300 over check-in
						// day 1 and check-out day 4 gives 3 nights at 100.
						ChannelManager.Model.ParityRate.DayPrice pridaytemp=reservation.DayPrice.FirstOrDefault(x => x.RoomId == rstay.Id);
						if (InfoGlobali.LicenzaUso!="469") {
							listaaddebiti.Add(new ChannelManager.Model.RateTiger.Addebititampone {Importo = pridaytemp.Price * rstay.Quantity,Inizio = rstay.Checkin,Fine = rstay.Checkout.AddDays(-1)});
							addfisso = true;
						} else {
							DateTime startadd = rstay.Checkin;
							DateTime endadd = rstay.Checkout.AddDays(-1);
							decimal prezzogiorno = FunzioniNumeriche.Arrotonda((pridaytemp.Price*rstay.Quantity)/(int)(endadd.Subtract(startadd).TotalDays+1),2);
							listaaddebiti.Add(new ChannelManager.Model.RateTiger.Addebititampone {Inizio=startadd,Fine=endadd,Importo=prezzogiorno});
						}
					}
					// In this case one charge for the card balance replaces every computed charge,
					// and the room gets no discount or cleaning rows.
					if (InfoGlobali.LicenzaUso=="469" && compcodeint == 9003 && !string.IsNullOrEmpty(reservation.VirtualCreditCardBalance)) {
						prenotazioniaddebiti addtemp = new prenotazioniaddebiti();
						d.Add(addtemp);
						addtemp.prenotazionidettaglio = predet;
						addtemp.articoli = artr;
						addtemp.reparti = rep;
						addtemp.DataInizio = reservation.Checkin;
						addtemp.DataFine = null;
						addtemp.Quantita = 1;
						addtemp.Valore = decimal.Parse(reservation.VirtualCreditCardBalance.Replace('.',','));
						if (trovacli!=null) {
							addtemp.Addebito = trovacli.htlTipoRapporto==12975 ? "A" : "C";
						} else {
							addtemp.Addebito = "C";
						}
						addtemp.TipoAddebito = "C";
						// These two values are overwritten right below, so the charge ends up
						// fixed ("F") with periodicity 0.
						addtemp.Periodicita = artr.htlPeriodicita;
						//VIRTUAL CARD MESSA SU APERTURA CONTO
						addtemp.TipoAddebito = "F";
						addtemp.Periodicita = 0;
					} else {
						foreach(ChannelManager.Model.RateTiger.Addebititampone addtempxx in listaaddebiti) {
							prenotazioniaddebiti addtemp = new prenotazioniaddebiti();
							d.Add(addtemp);
							addtemp.prenotazionidettaglio = predet;
							addtemp.articoli = artr;
							addtemp.reparti = rep;
							addtemp.DataInizio = addtempxx.Inizio;
							// DataFine stays null when the charge runs to the last night, which is
							// the departure date minus one day. Otherwise the explicit end date is
							// stored.
							if (addtempxx.Fine!=predet.DataPartenza.AddDays(-1)) addtemp.DataFine = addtempxx.Fine; else addtemp.DataFine = null;
							addtemp.Quantita = 1;
							addtemp.Valore = addtempxx.Importo;
							if (trovacli!=null) {
								// Billing type is "A" only when the agency's htlTipoRapporto is
								// 12975; otherwise it is "C".
								addtemp.Addebito = trovacli.htlTipoRapporto==12975 ? "A" : "C";
							} else {
								addtemp.Addebito = "C";
							}
							addtemp.TipoAddebito = "C";
							addtemp.Periodicita = artr.htlPeriodicita;
							if (addfisso) {
								addtemp.TipoAddebito = "F";
								addtemp.Periodicita = 0;
							}
						}
						// The discount row is added even when no "BE" record exists; in that case
						// it has no discount link.
						if (rstay.PercSconto.HasValue) {
							prenotazionisconti ps = new prenotazionisconti();
							d.Add(ps);
							ps.prenotazionidettaglio = predet;
							ps.DataInizio = rstay.Checkin;
							ps.Valore = rstay.PercSconto.Value;
							scontisupplementi scontobed=d.scontisupplementi.FirstOrDefault(x => x.Codice=="BE");
							if (scontobed!=null) ps.scontisupplementi = scontobed;
						}
						// The cleaning fee goes on the first room only, and the row is added to
						// the context only if a "PC" record exists; otherwise it is dropped.
						if (rstay == reservation.Rooms.First() && reservation.ImpPulizia.HasValue) {
							prenotazionisconti ps = new prenotazionisconti();
							ps.prenotazionidettaglio=predet;
							ps.DataInizio=rstay.Checkin;
							ps.Valore=reservation.ImpPulizia.Value;
							scontisupplementi scontopulizia=d.scontisupplementi.FirstOrDefault(x => x.Codice=="PC");
							if (scontopulizia!=null) {
								ps.scontisupplementi = scontopulizia;
								d.Add(ps);
							}
						}
					}
				}
				// When there are no daily prices, no charges were built from them, so the summed
				// room prices are recorded in the notes instead.
				if (reservation.DayPrice == null || reservation.DayPrice.Count == 0) {
					pre.NoteGenerali = pre.NoteGenerali + System.Environment.NewLine + "PREZZO TOTALE :" + reservation.Rooms.Sum(x => x.Price).ToString();
				}
				if (!string.IsNullOrEmpty(reservation.VirtualCreditCardBalance)) pre.NoteGenerali=pre.NoteGenerali+System.Environment.NewLine+"RESIDUO VIRTUAL CREDIT CARD :"+reservation.VirtualCreditCardBalance;				
				// Nothing is written before this single save. If it fails, no history is recorded
				// and the returned log holds only the earlier warnings.
				if (GestioneDB.Salvadati(d)) {
					swnuoveoperazioni = true;
					string scrivi = "Inserita prenotazione progressivo " + pre.Progressivo.ToString() + " " + pre.Descrizione;
					sb.AppendLine(scrivi);
					SalvaStorico(pre.Id, true);
				}
			}
			return sb.ToString();
		}
		/// <summary>
		/// Returns true only when the booking was found, was not locked and was saved. risposta is
		/// set on every path.
		/// </summary>
		internal bool CancellaPrenotazioneParityRate(ChannelManager.Model.ParityRate.Reservation reservation,out string risposta,ref bool swnuoveoperazioni) {
			bool risultato=false;
			risposta=string.Empty;
			string resid = reservation.Id;
			using (LibreriaDBContext d = new LibreriaDBContext()) {
				// Bookings in state "CK" are excluded along with cancelled ones, so they cannot be
				// cancelled through this method.
				prenotazioni pre = d.prenotazioni.FirstOrDefault(x => x.IdChannelManager == resid && x.Stato != "CA" && x.Stato != "CK");
				if (pre != null) {
					// A lock held by another system returns that system's lock info. A lock held
					// by this terminal is refused as well; any other state proceeds.
					var lockpreservationito = Lock.IsLocked("Prenotazioni",pre.Id);
					if(lockpreservationito==StatoLock.LockedOtherSystem)	{
						risposta=Lock.InfoLock();
						return risultato;
					}
					if(lockpreservationito==StatoLock.LockedMe) {
						risposta = "Prenotazione bloccata da questo terminale!";
						return risultato;
					}
					// Cancellation only changes the state to "CA"; the booking and its rows stay
					// in the database.
					pre.Stato = "CA";
					if (GestioneDB.Salvadati(d)) {
						swnuoveoperazioni = true;
						risposta = "Cancellata prenotazione progressivo " + pre.Progressivo.ToString() + " " + pre.Descrizione + System.Environment.NewLine;
						SalvaStorico(pre.Id, true);
						risultato = true;
					} else {
						risposta = "Errore durante la cancellazione della prenotazione progressivo " + pre.Progressivo.ToString() + " " + pre.Descrizione + System.Environment.NewLine;
						risultato = false;
					}
				} else {
					risposta = "Impossibile cancellare la prenotazione nr. " + resid + " perchè non trovata o già cancellata" + System.Environment.NewLine;
					risultato = false;
				}
			}
			return risultato;
		}
	}
}
