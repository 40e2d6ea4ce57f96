/*
 * Reads and writes quote and booking data through a separate LibreriaDBContext opened inside each
 * method, converting between database entities and the Prenotazioni model types with
 * GestioneDB.CopiaProprieta. Quote history rows are read back as commitment lines or as a
 * chronology, and new ones are appended when a contact or a state change is recorded. Those two
 * writers save the history row first and then update the parent quote row it points to. Payment
 * details are copied between a booking and its customer record in both directions, taking only
 * non-empty values. The remaining lookups answer single questions about a voucher, charges or a
 * component's document.
 */
using System;
using System.Linq;
using System.Collections.ObjectModel;
using Prenotazioni.Model;
using Libreria.DataContext;
using Libreria;
using Libreria.Model;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
    #region "Dettaglio pagamenti"
        
        /// <summary>
        /// Builds one PrezziPreventivi row per commitment line of the history entry idstorico,
        /// filling the common fields first and then the ones that depend on the line type.
        /// </summary>
        internal ObservableCollection<PrezziPreventivi> GetImpegnoStorico(int idstorico)
        {
            ObservableCollection<PrezziPreventivi> _collectionPrezzi = new ObservableCollection<PrezziPreventivi>();

            using (var _context = new LibreriaDBContext())
            {
                // The projection loads the history row, its commitment lines, their resource type
                // and article, and the resource code in a single query, then keeps the first row
                // whose Id matches.
                var impegno = _context.preventivistorico.Select(Tprevstor => new
                {
                    preventivistorico = Tprevstor,
                    preventiviimpegno = Tprevstor.preventiviimpegno.Select(Tprevimpegno => new
                    {
                        preventiviimpegno = Tprevimpegno,
                        tipologierisorse = Tprevimpegno.tipologierisorse,
                        articoli = Tprevimpegno.articoli,
                        risorsecodice = Tprevimpegno.risorse.Codice
                    })
                }).FirstOrDefault(z => z.preventivistorico.Id == idstorico);

                // Assumes a history row with idstorico exists, since impegno is dereferenced here
                // without a null check.
                foreach (var _impegnoTemp in impegno.preventiviimpegno)
                {
                    PrezziPreventivi riga = new PrezziPreventivi();
                    riga.Tipo = _impegnoTemp.preventiviimpegno.Tipo;
                    // DataInizio and DataFine are nullable on the entity, and .Value throws when
                    // either is empty, so every commitment line needs both dates.
                    riga.DataInizio = _impegnoTemp.preventiviimpegno.DataInizio.Value;
                    riga.DataFine = _impegnoTemp.preventiviimpegno.DataFine.Value;
                    riga.Quantita = _impegnoTemp.preventiviimpegno.Quantita;
                    riga.Valore = _impegnoTemp.preventiviimpegno.Valore;
                    riga.IdServizio = _impegnoTemp.preventiviimpegno.IdServizio;
                    riga.CodiceServizio = _impegnoTemp.preventiviimpegno.articoli.Codice;
                    // Tipo decides which extra fields are copied and how Totale is computed.
                    switch (_impegnoTemp.preventiviimpegno.Tipo)
                    {
                        case "C":
                            riga.IdListino = _impegnoTemp.preventiviimpegno.IdListino.Value;
                            riga.IdTipologia = _impegnoTemp.preventiviimpegno.IdTipologia.Value;
                            riga.Adulti = _impegnoTemp.preventiviimpegno.Adulti;
                            riga.Infanti = _impegnoTemp.preventiviimpegno.Infanti;
                            riga.Bambini = _impegnoTemp.preventiviimpegno.Bambini;
                            riga.Ragazzi = _impegnoTemp.preventiviimpegno.Ragazzi;
                            riga.CodiceTipologia = _impegnoTemp.preventiviimpegno.tipologierisorse.Codice;
                            // Room-type lines total quantity times unit price, so Quantita 2 and
                            // Valore 50 give Totale 100.
                            riga.Totale = riga.Quantita * riga.Valore;
                            break;
                        case "S":
                            // Service lines also scale with the number of days: Giorni 3, Quantita
                            // 2 and Valore 40 give 3 * 2 * 40 = 240.
                            riga.Totale = (riga.Giorni * riga.Quantita) * riga.Valore;
                            break;
                        case "R":
                            // Resource lines carry only the resource id and its code, and Totale
                            // is not assigned in this branch.
                            riga.IdRisorsa = _impegnoTemp.preventiviimpegno.IdRisorsa;
                            riga.CodiceRisorsa = _impegnoTemp.risorsecodice;
                            break;
                        // Any other type keeps only the common fields set above.
                        default:
                            break;
                    }
                    
                    _collectionPrezzi.Add(riga);
                }

            }

            return _collectionPrezzi;
        }
        #endregion


        /// <summary>
        /// Appends a contact entry to the quote history and, when needed, moves the quote's
        /// next-contact data to the values in preventivoCorrente.
        /// </summary>
        internal void RegistraContatto(Preventivistorico preventivoStoricoCorrente, PreventivoPrenotazione preventivoCorrente)
        {
            using (var _context = new LibreriaDBContext())
            {
                Libreria.Model.preventivistorico recordstorico = new Libreria.Model.preventivistorico();
                // The user code is set on the caller's object before copying, so the caller sees
                // it as well.
                preventivoStoricoCorrente.Utente = InfoGlobali.CodiceUtente;
                GestioneDB.CopiaProprieta<Preventivistorico, Libreria.Model.preventivistorico>(preventivoStoricoCorrente, recordstorico);
                _context.preventivistorico.Add(recordstorico);
                _context.SaveChanges();

                // The parent quote is found through IdPreventivi copied into the new history row,
                // and First throws if that quote does not exist.
                var prenotazionerecord = _context.preventivi.First(x => x.Id == recordstorico.IdPreventivi);
                // The quote is saved a second time only when at least one of date, time or type of
                // the next contact differs.
                if (prenotazionerecord.DataProssimoContatto != preventivoCorrente.DataProssimoContatto || prenotazionerecord.OraProssimoContatto != preventivoCorrente.OraProssimoContatto || prenotazionerecord.TipoProssimoContatto != preventivoCorrente.TipoProssimoContatto)
                {
                    prenotazionerecord.DataProssimoContatto = preventivoCorrente.DataProssimoContatto;
                    prenotazionerecord.OraProssimoContatto = preventivoCorrente.OraProssimoContatto;
                    prenotazionerecord.TipoProssimoContatto = preventivoCorrente.TipoProssimoContatto;
                    _context.SaveChanges();
                }
            }
        }


        /// <summary>
        /// Records a state change: the history row keeps both the previous and the next state, and
        /// then the quote takes the next state.
        /// </summary>
        internal void RegistraCambioStato(Preventivistorico preventivoStoricoCorrente, PreventivoPrenotazione preventivoCorrente)
        {
            using (var _context = new LibreriaDBContext())
            {
                Libreria.Model.preventivistorico recordstorico = new Libreria.Model.preventivistorico();
                preventivoStoricoCorrente.Utente = InfoGlobali.CodiceUtente;
                // The current state has to be captured as previous before the caller's Stato is
                // overwritten with StatoSuccessivo below.
                preventivoStoricoCorrente.StatoPrecedente = preventivoCorrente.Stato;
                GestioneDB.CopiaProprieta<Preventivistorico, Libreria.Model.preventivistorico>(preventivoStoricoCorrente, recordstorico);
                _context.preventivistorico.Add(recordstorico);
                _context.SaveChanges();

                // The caller's in-memory quote is updated too, so it matches the value written to
                // the database.
                preventivoCorrente.Stato = preventivoStoricoCorrente.StatoSuccessivo;

                //modifico lo status del preventivo
                var prenotazionerecord = _context.preventivi.First(x => x.Id == recordstorico.IdPreventivi);
                prenotazionerecord.Stato = preventivoCorrente.Stato;
                // The history row was already saved above, so it stays stored even if this state
                // update fails.
                _context.SaveChanges();
            }
        }
         
        #region "Cronologia"
        internal ObservableCollection<Preventivistorico> GetStoricoPreventivo(int idpreventivo)
        {
            ObservableCollection<Preventivistorico> Storicopreventivi = new ObservableCollection<Preventivistorico>();

            using (var _context = new LibreriaDBContext())
            {
                // The query runs lazily and is enumerated inside the using block, before the
                // context is disposed; no ordering is applied.
                var querystoricopreventivi = _context.preventivistorico.Where(x => x.IdPreventivi == idpreventivo);
                foreach (var riga in querystoricopreventivi)
                {
                    Preventivistorico _recordTemp = new Preventivistorico();
                    GestioneDB.CopiaProprieta<Libreria.Model.preventivistorico, Preventivistorico>(riga, _recordTemp);
                    Storicopreventivi.Add(_recordTemp);
                }
            }

            return Storicopreventivi;
        }
        #endregion

        /// <summary>
        /// Fills the booking's payment fields from its customer record; a missing customer or an
        /// empty field leaves the booking value as it was.
        /// </summary>
        internal void RecuperaDatiPagamento(Prenotazioni.Model.Prenotazioni itemCorrente)
        {
            using (var _context = new LibreriaDBContext())
            {
                anagrafica record = _context.anagrafica.FirstOrDefault(x => x.Id == itemCorrente.IdAnagrafica);

                if (record != null)
                {
                    if(record.IdTipoIncasso != null) itemCorrente.IdTipoIncasso = record.IdTipoIncasso;
                    if(!string.IsNullOrEmpty(record.CCIntestatario)) itemCorrente.CCIntestatario = record.CCIntestatario;
                    if(!string.IsNullOrEmpty(record.CCNumero)) itemCorrente.CCNumero = record.CCNumero;
                    if(!string.IsNullOrEmpty(record.CCCvv)) itemCorrente.CCCvv = record.CCCvv;
                    // IsNullOrZero treats both null and 0 as absent, so a month or year of 0 is
                    // never copied.
                    if(!record.CCScadenzaMese.IsNullOrZero()) itemCorrente.CCScadenzaMese = record.CCScadenzaMese;
                    if(!record.CCScadenzaAnno.IsNullOrZero()) itemCorrente.CCScadenzaAnno = record.CCScadenzaAnno;
                }
            }
        }

        /// <summary>
        /// Writes the booking's payment fields back to its customer record; empty values are
        /// skipped, so a stored value cannot be cleared from here.
        /// </summary>
        internal void SalvaDatiPagamento(Prenotazioni.Model.Prenotazioni itemCorrente)
        {
            using (var _context = new LibreriaDBContext())
            {
                anagrafica record = _context.anagrafica.FirstOrDefault(x => x.Id == itemCorrente.IdAnagrafica);

                if (record != null)
                {
                    if (itemCorrente.IdTipoIncasso != null) record.IdTipoIncasso = itemCorrente.IdTipoIncasso;
                    if (!string.IsNullOrEmpty(itemCorrente.CCIntestatario)) record.CCIntestatario = itemCorrente.CCIntestatario;
                    if (!string.IsNullOrEmpty(itemCorrente.CCNumero)) record.CCNumero = itemCorrente.CCNumero;
                    if (!string.IsNullOrEmpty(itemCorrente.CCCvv)) record.CCCvv = itemCorrente.CCCvv;
                    if (!itemCorrente.CCScadenzaMese.IsNullOrZero()) record.CCScadenzaMese = itemCorrente.CCScadenzaMese;
                    if (!itemCorrente.CCScadenzaAnno.IsNullOrZero()) record.CCScadenzaAnno = itemCorrente.CCScadenzaAnno;

                    // Changes are saved only when the customer record was found.
                    _context.SaveChanges();
                }
            }
        }

        internal int? ControlloVoucherCancellazione(string vouchercancellazione)
        {
            int? retVal = null;
            using (var _context = new LibreriaDBContext())
            {
                // Comparison is case-insensitive by lowering both sides; the result is the
                // Progressivo of the first match, or null when none matches.
                prenotazioni record = _context.prenotazioni.FirstOrDefault(x => x.VoucherCancellazione.ToLower() == vouchercancellazione.ToLower());
                if (record != null)
                    retVal = record.Progressivo;
            }

            return retVal;
        }

        internal bool ControlloAddebiti(int identita)
        {
            bool retVal = false;
            using (var _context = new LibreriaDBContext())
            {
                var record = _context.prenotazioni.FirstOrDefault(z => z.Id == identita);
                // Only the first detail row of the booking and the first component of that detail
                // are examined, and First throws if either is missing.
                var recordd = _context.prenotazionidettaglio.Where(z => z.IdPrenotazione == record.Id).First();
                var recordc = _context.prenotazionicomponenti.Where(z => z.IdPrenotazioniDettaglio == recordd.Id).First();
                var resord = _context.addebiti.Where(z => z.IdPrenotazioniComponenti == recordc.Id).ToList();
                // Returns true when that component has at least one charge.
                if (resord != null && resord.Count() != 0)
                    retVal = true;
            }

            return retVal;
        }

        /// <summary>
        /// Dato un id di un componente della prenotazione ritorna il suo documento se presente
        /// </summary>
        internal PrenotazioniDocumenti GetPrenotazioneDocumento(int id)
        {
            PrenotazioniDocumenti retValue = null;

            using (var _context = new LibreriaDBContext())
            {
                // If a component has several documents, only the first returned is used; none
                // gives a null result.
                Libreria.Model.prenotazionidocumenti records = _context.prenotazionidocumenti.Where(documenti =>
                            documenti.IdPrenotazioniComponenti == id).FirstOrDefault();
                if (records != null)
                {
                    retValue = new PrenotazioniDocumenti();
                    GestioneDB.CopiaProprieta<Libreria.Model.prenotazionidocumenti, PrenotazioniDocumenti>(records, retValue);
                }
            }

            return retValue;
        }

    }

}
