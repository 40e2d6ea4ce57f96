/*
 * Reads and writes receipt records and event history rows. Each method opens and disposes its own
 * LibreriaDBContext or LibreriaSystemContext, so no tracked entities are shared between calls.
 * NewStorico saves one history row describing a change in guest count, price or discount. GetConto
 * projects a stored receipt into the Cassa model. AggiornaCassa does the reverse: it upserts the
 * header, then its detail, payment and VAT rows, matching each by Id. ControlloNumerazione checks
 * a document number against the existing sequence, and CanRipristinaEvento looks for another event
 * already booked on the same structure and date.
 */
#region using

using Libreria;
using Libreria.DataContext;
using Libreria.Finestre;
using Libreria.Model;
using MatrimoniEventi.Finestre;
using MatrimoniEventi.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows.Controls;

#endregion

namespace MatrimoniEventi.DataAccess
{
	public partial class MatrimoniEventiProvider
	{
        #region Metodi Privati
        /// <summary>
        /// Saves one storicomatrimoni row stamped with the current time and user. The annotation
        /// text is built from the old and new values that match the kind of change: counts for
        /// adults and children, amounts for prices and the discount.
        /// </summary>
        internal void NewStorico(TipoVariazioneAddebito tipoVariazioneAddebito,int idevento,int? oldnumero,decimal? oldprezzo,int? newnumero,decimal? newprezzo)
		{
			using(LibreriaDBContext DNROC = new LibreriaDBContext())
			{
				// Nulls become 0 before formatting, so the .Value reads below cannot throw; a
				// count going from null to 40 is logged as "da 0 a 40".
				if (oldnumero == null)
					oldnumero = 0;
				if (newnumero == null)
					newnumero = 0;
				if (oldprezzo == null)
					oldprezzo = 0;
				if (newprezzo == null)
					newprezzo = 0;
                storicomatrimoni storico = new storicomatrimoni();
				storico.DataModifica = DateTime.Now;
				storico.IdEvento = idevento;
				storico.Utente = InfoGlobali.DescrizioneUtente;
				// The row is added before its annotation is filled in; the context tracks the same
				// instance, so the text set in the switch is still saved.
				DNROC.storicomatrimoni.Add(storico);
				switch (tipoVariazioneAddebito)
				{
					case TipoVariazioneAddebito.NumeroAdulti:
						storico.Annotazioni = "Cambio numero adulti da " + oldnumero.Value + " a " + newnumero.Value; 							
						break;
					case TipoVariazioneAddebito.NummeroBambini:
                        storico.Annotazioni = "Cambio numero bambini da " + oldnumero.Value + " a " + newnumero.Value;
                        break;
					case TipoVariazioneAddebito.PrezzoAdulti:
						storico.Annotazioni = "Cambio prezzo adulti da " + oldprezzo.Value + " a " + newprezzo.Value;
                        break;
					case TipoVariazioneAddebito.PrezzoBambini:
						storico.Annotazioni = "Cambio prezzo bambini da " + oldprezzo.Value + " a " + newprezzo.Value;
                        break;
					case TipoVariazioneAddebito.Sconto:
						storico.Annotazioni = "Cambio sconto da " + oldprezzo.Value + " a " + newprezzo.Value;
                        break;
					// Any other kind of change still saves a row, but with Annotazioni left unset.
					default:
						break;
				}
				GestioneDB.Salvadati(DNROC);
			}
		}

		/// <summary>
		/// Loads a receipt by Id with one projected query and returns null when it does not exist.
		/// The result holds the header fields, a flag telling whether any advance is linked, and
		/// the detail lines.
		/// </summary>
		internal Cassa GetConto(int idcassa)
		{
			Cassa cassa = new Cassa();
			using (LibreriaDBContext DNROC = new LibreriaDBContext())
			{
			var cassadb = (from datocassa in DNROC.cassa where datocassa.Id == idcassa select new {
			Id =  datocassa.Id,
			DataDocumento = datocassa.DataDocumento,
			  DataRegistrazione = datocassa.DataRegistrazione,
			  Descrizione = datocassa.Descrizione,
			  IdAnagraficaIntestatario = datocassa.IdAnagraficaIntestatario,
			  IdAnagraficaReferente = datocassa.IdAnagraficaReferente,
			  IdEvento = datocassa.IdEvento,
			  IdStrutturaRicettiva = datocassa.IdStrutturaRicettiva,
			  NumeroDocumento = datocassa.NumeroDocumento,
			  NumeroFiscale = datocassa.NumeroFiscale,
			  Sezionale = datocassa.Sezionale,
			  TipoDocumento = datocassa.TipoDocumento,
              swacconto=(from a in DNROC.cassaacconti where a.IdCassa==datocassa.Id select a).FirstOrDefault() != null,
			  dettagli = from dettaglio in datocassa.cassadettaglio select dettaglio}).FirstOrDefault();
			if (cassadb == null)
				return null;
			cassa.Id = cassadb.Id;
			cassa.DataDocumento = cassadb.DataDocumento;
			cassa.DataRegistrazione = cassadb.DataRegistrazione;
			cassa.Descrizione = cassadb.Descrizione;
			cassa.IdAnagraficaIntestatario = cassadb.IdAnagraficaIntestatario;
			cassa.IdAnagraficaReferente = cassadb.IdAnagraficaReferente;
			cassa.IdEvento = cassadb.IdEvento;
			cassa.IdStrutturaRicettiva = cassadb.IdStrutturaRicettiva;
			cassa.NumeroDocumento = cassadb.NumeroDocumento;
			cassa.NumeroFiscale = cassadb.NumeroFiscale;
			cassa.Sezionale = cassadb.Sezionale;
			cassa.TipoDocumento = cassadb.TipoDocumento;
			cassa.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
            cassa.swAcconto = cassadb.swacconto;
			// The detail sequence comes from the projected query, so it is enumerated here inside
			// the using block while the context is still open.
			foreach (cassadettaglio item in cassadb.dettagli)
			{
                Cassadettaglio item1=new Cassadettaglio();
				item1.Id = item.Id;
				item1.IdCassa = item.IdCassa;
				item1.Quantita = item.Quantita;
				item1.Valore = item.Valore;
				item1.ValoreUnitario = item.Valore;
				item1.Descrizione = item.Descrizione;
				cassa.ListaDettaglio.Add(item1);
			}
            return cassa;
			}
		}

        /// <summary>
        /// Returns the current user's swDisabilitaModificaEventi flag, treating null as false.
        /// First throws if no user has the code in InfoGlobali.CodiceUtente.
        /// </summary>
        internal bool swAbilitato()
        {
            using (LibreriaSystemContext ctx = new LibreriaSystemContext())
            {
                return ctx.utenti.First(x => x.Codice == InfoGlobali.CodiceUtente).swDisabilitaModificaEventi.GetValueOrDefault();
            }
        }

        /// <summary>
        /// Returns true, and loads that event into eventopresente, when a different event uses the
        /// same structure with exactly the same DataEvento. Because the DateTime comparison is
        /// exact, a differing time part counts as free.
        /// </summary>
        internal bool CanRipristinaEvento(int idevento, int idstruttura, DateTime dataEvento, out MatrimoniEventi.Model.MatrimoniEventi eventopresente)
        {
            eventopresente = null;
            bool b = false;
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                matrimonieventi evento = ctx.matrimonieventi.FirstOrDefault(x => x.Id != idevento && x.IdStruttura == idstruttura && x.DataEvento == dataEvento);
                if (evento != null)
                {
                    b = true;
                    eventopresente = GetEvento(evento.Id);
                }
            }
            return b;
        }

        /// <summary>
        /// Returns "D" when the number already exists for that company, activity, year, sectional
        /// and document type. Returns "S" when the previous number is missing, and an empty string
        /// otherwise. For numero 5: stored 3 and 5 gives "D", only 3 gives "S", and 4 gives "".
        /// </summary>
        internal string ControlloNumerazione(int azienda, int attivita, int anno, byte sezionale, string tipo, int numero)
        {
            string ritorno = String.Empty;
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Only rows numbered numero or numero-1 are fetched, which is all the two checks
                // below need.
                ObservableCollection<cassa> lista = new ObservableCollection<cassa>(ctx.cassa.Where(x => x.strutturericettive.aziende.Codice == azienda
                && x.strutturericettive.aziendeattivita.Codice == attivita && x.DataDocumento.Year == anno && x.Sezionale == sezionale && x.TipoDocumento == tipo && (x.NumeroDocumento == numero || x.NumeroDocumento == numero-1)));
                if (lista.FirstOrDefault(x => x.NumeroDocumento == numero)!=null)
                    return "D";
                // Number 1 has no predecessor to check, so it can never produce "S".
                if (numero != 1)
                    if (lista.FirstOrDefault(x => x.NumeroDocumento == numero - 1) == null)
                        ritorno = "S";
            }
            return ritorno;
        }

        /// <summary>
        /// Upserts the receipt from the model: the header first, then detail, payment and VAT rows.
        /// Rows are matched by Id. Rows present in the database but absent from the model lists are
        /// left untouched.
        /// </summary>
        internal void AggiornaCassa(MatrimoniEventi.Model.Cassa cassaCorrente, MatrimoniEventi.Model.MatrimoniEventi evento)
        {
            int qta = 1;
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                cassa currcassa = ctx.cassa.FirstOrDefault(x => x.Id == cassaCorrente.Id);
                // No match (for example Id 0) creates a new header. The fields set inside this
                // block are written only on creation; later calls leave them as first saved.
                if (currcassa == null)
                {
                    currcassa = new cassa();
                    currcassa.TipoCalcolo = "A";
                    currcassa.Utente = InfoGlobali.CodiceUtente;
                    currcassa.DataRegistrazione = DateTime.Now;
                    currcassa.IdStrutturaRicettiva = evento.IdStruttura;
                    currcassa.Sezionale = cassaCorrente.Sezionale;
                    currcassa.IdEvento = evento.Id;
                    currcassa.NumeroScontrino = cassaCorrente.NumeroScontrino;
                    currcassa.NumeroChiusuraRegCassa = cassaCorrente.NumeroChiusuraRegCassa;
                    currcassa.MatricolaRegCassa = cassaCorrente.MatricolaRegCassa;
                    currcassa.swAnnullato = cassaCorrente.swAnnullato;
                    currcassa.NumeroFiscaleAnnullato = cassaCorrente.NumeroFiscaleAnnullato;
                    currcassa.NumeroFiscale = cassaCorrente.NumeroFiscale;
                    ctx.cassa.Add(currcassa);
                }
                currcassa.IdAnagraficaIntestatario = cassaCorrente.IdAnagraficaIntestatario;
                currcassa.TotaleDocumento = cassaCorrente.TotaleDocumento;
                currcassa.DataDocumento = cassaCorrente.DataDocumento;
                currcassa.TipoDocumento = cassaCorrente.TipoDocumento;
                // A receipt with neither date nor number gets today's date and the next number
                // from Varie.GetNumerazione. That number is taken for the company and activity of
                // the event's structure and the current year, and is written back into the model
                // as well.
                if (cassaCorrente.DataDocumento.IsNullOrZero() && cassaCorrente.NumeroDocumento == 0)
                {
                    var camere = GetStrutture().FirstOrDefault(x => x.Id == evento.IdStruttura);
                    cassaCorrente.DataDocumento = System.DateTime.Now;
                    cassaCorrente.NumeroDocumento = Varie.GetNumerazione("CASSA", camere.CodiceAzienda, camere.CodiceAttivita, cassaCorrente.DataDocumento.Year, 1, cassaCorrente.TipoDocumento, true);
                }
                currcassa.NumeroDocumento = cassaCorrente.NumeroDocumento;
                currcassa.NumeroCassa = cassaCorrente.NumeroCassa;
                // Saved before the detail lines so that a newly added receipt has bridator generated
                // Id; every new detail, payment and VAT row takes IdCassa from currcassa.Id.
                GestioneDB.Salvadati(ctx);
                foreach (var itemdett in cassaCorrente.ListaDettaglio)
                {
                    Libreria.Model.cassadettaglio dett = ctx.cassadettaglio.FirstOrDefault(x => x.Id == itemdett.Id);
                    // An unmatched line becomes a new row tied to this receipt. The default VAT
                    // code is set only here, so existing lines keep their stored CodiceIva.
                    if (dett == null)
                    {
                        dett = new Libreria.Model.cassadettaglio();
                        dett.IdCassa = currcassa.Id;
                        dett.CodiceIva = obvitix.CodiceIvaServiziAlberghieri;
                        ctx.cassadettaglio.Add(dett);
                    }
                    dett.IdServizi = itemdett.IdServizi;
                    dett.IdReparto= itemdett.IdReparto;
                    dett.Valore = itemdett.Valore;
                    dett.Tipo = itemdett.Tipo;
                    dett.IdCassaAcconti = itemdett.IdCassaAcconti;
                    // A missing unit value falls back to the line value, so a line of 80 with no
                    // unit value stores 80 for both.
                    dett.ValoreUnitario = itemdett.ValoreUnitario == null ? itemdett.Valore : itemdett.ValoreUnitario;
                    // An advance line with no value of bridator own takes the advance amount, so a line
                    // of 150 with Valore null is stored as 150.
                    if (dett.Valore == null && itemdett.ImportoAcconto != null)
                        dett.Valore = itemdett.ImportoAcconto;
                    // A null or zero quantity is forced to 1 in both the model item and the stored
                    // row.
                    if (itemdett.Quantita.IsNullOrZero())
                        itemdett.Quantita = qta;
                    dett.Quantita = itemdett.Quantita;
                    dett.Descrizione = itemdett.Descrizione;
                }
                GestioneDB.Salvadati(ctx);
                // Payments use the same match-or-create pattern, with only the payment type and
                // amount updated.
                foreach (var iteminc in cassaCorrente.ListaIncassi)
                {
                    Libreria.Model.cassaincassi inc = ctx.cassaincassi.FirstOrDefault(x => x.Id == iteminc.Id);
                    if (inc == null)
                    {
                        inc = new Libreria.Model.cassaincassi();
                        inc.IdCassa = currcassa.Id;
                        ctx.cassaincassi.Add(inc);
                    }
                    inc.IdTipoIncasso= iteminc.IdTipoIncasso;
                    inc.Valore = iteminc.Valore;
                }
                GestioneDB.Salvadati(ctx);
                // VAT rows follow the same pattern, refreshing code, tax and taxable amount.
                foreach (var itemiva in cassaCorrente.ListaIva)
                {
                    Libreria.Model.cassaiva iva = ctx.cassaiva.FirstOrDefault(x => x.Id == itemiva.Id);
                    if (iva == null)
                    {
                        iva = new Libreria.Model.cassaiva();
                        iva.IdCassa = currcassa.Id;
                        ctx.cassaiva.Add(iva);
                    }
                    iva.CodiceIva= itemiva.CodiceIva;
                    iva.Imposta = itemiva.Imposta;
                    iva.Imponibile = itemiva.Imponibile;
                }
                // The generated Id is copied back so that the next call on the same model updates
                // this row instead of inserting a second one.
                cassaCorrente.Id = currcassa.Id;
                GestioneDB.Salvadati(ctx);
            }
        }
        #endregion


    }

}
