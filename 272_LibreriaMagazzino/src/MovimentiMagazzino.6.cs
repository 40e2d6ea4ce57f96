/*
 * Reads and writes warehouse movements and their attachments, each call using its own short-lived
 * LibreriaDBContext and copying rows into model objects with GestioneDB.CopiaProprieta. clcPartite
 * builds or updates the open item tied to a movement. It first calls CalcoloReverseCee to set
 * ImportoReverseCee. It then either keeps the existing open item, refreshing its
 * customer/supplier, date and number, or deletes it with its bills and recreates it from the
 * document totals or from the withholding certificate. LeggiDDTDaFatturare loads uninvoiced
 * movements of one document type with their article lines, and the attachment methods save, read
 * and delete rows keyed by Provenienza and IdProvenienza.
 */
using Libreria;
using static Libreria.PartiteAperte;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Data.Common;
using Varie = Libreria.Varie;

namespace LibreriaMagazzino
{
	public static partial class MovimentiMagazzino
	{       
     
        /// <summary>
        /// Returns every article line whose IdProvenienza equals the given id, or an empty
        /// collection when none match.
        /// </summary>
        public static ObservableCollection<Movimentimagazzinoarticoli> GetMovimentiProvenienza(int idmovimentomagazzino)
        {
            var listadarestituire = new ObservableCollection<Movimentimagazzinoarticoli>();
            List<Libreria.Model.movimentimagazzinoarticoli> lista;

            using (LibreriaDBContext ldb = new LibreriaDBContext())
            {
                // The Where filter runs in the database; AsEnumerable materializes the rows before
                // the anonymous wrapper is unwrapped in memory.
                lista = ldb.movimentimagazzinoarticoli.Where(movmag => movmag.IdProvenienza == idmovimentomagazzino)
                                                      .Select(movmag => new { movmag }).AsEnumerable().Select(x => x.movmag).ToList();

                foreach (var item in lista)
                {
                    var itemdarec = new Movimentimagazzinoarticoli();
                    // Each entity is copied into a new model object, so callers get model objects
                    // rather than entities of a context that is disposed on return.
                    GestioneDB.CopiaProprieta(item, itemdarec);
                    listadarestituire.Add(itemdarec);
                }
            }
            return listadarestituire;
        }

        /// <summary>
        /// Returns a new empty Partite when ListaMovimentiArticoli is null, and the existing open
        /// item unchanged when the user declines recalculation. When an open item already exists,
        /// movimentoprecedente is dereferenced, so it must be non-null.
        /// </summary>
        public static Partite clcPartite(Movimentimagazzino movimento, Movimentimagazzino movimentoprecedente, bool? swIntraAcquisti, bool? swReverseCharge, 
                                         int IdAttivita, string TipoRichiesta, string codicetipoeffetto, string sottotipotipoeffetto, bool? swRaggruppamentoEffetti, DateTime? DataDecorrenza, bool swaggiorna, string AggiornamentoIva, Documentimagazzino documento )
        {
            bool daricreare = false;
            
            Partite partita = new Partite();
            DateTime? dadata = null;

            if (movimento.ListaMovimentiArticoli != null)
            {
			    // Must run before the totals below, since ImportoReverseCee is subtracted from
			    // both document total and tax.
			    CalcoloReverseCee(movimento, swIntraAcquisti, swReverseCharge);			

                // The open item is looked up by movement Id with origin code "M"; a null result or
                // Id 0 means it must be created.
                partita = PartiteAperte.GetPartita(movimento.Id, "M");
                if (partita == null || partita.Id == 0)
                    daricreare = true;
                else
                {
                    dadata = DataDecorrenza;
                    // Only changes to customer/supplier, date, payment code, totals, cash discount
                    // or ENPAM contributions force the due dates to be rebuilt; any other edit
                    // keeps the existing open item and bridator bills.
                    if (movimento.IdClifor != movimentoprecedente.IdClifor ||
                    movimento.DataDocumento != movimentoprecedente.DataDocumento ||
                    movimento.CodicePagamento != movimentoprecedente.CodicePagamento ||
                    movimento.TotaleDocumento != movimentoprecedente.TotaleDocumento ||
                    movimento.ScontoCassa != movimentoprecedente.ScontoCassa ||
                    movimento.ContributoENPAMMensile != movimentoprecedente.ContributoENPAMMensile ||
                    movimento.ContributoENPAMConguaglio != movimentoprecedente.ContributoENPAMConguaglio)
                    {
                        // No is the default button, and answering No leaves the existing open item
                        // and bills untouched.
                        if (MessageBox.Show("Confermi il ricalcolo delle scadenze?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                            return partita;

                        dadata = DataDecorrenza;
                        // Bills are deleted before the open item they belong to.
                        Effetti.CancellaEffetti(partita);
                        PartiteAperte.CancellaPartita(partita.Id);

                        // The snapshot is brought in line with the new values, so a second call
                        // with the same data does not ask again.
                        movimentoprecedente.IdClifor = movimento.IdClifor;
                        movimentoprecedente.DataDocumento = movimento.DataDocumento;
                        movimentoprecedente.CodicePagamento = movimento.CodicePagamento;
                        movimentoprecedente.TotaleDocumento = movimento.TotaleDocumento;
                        movimentoprecedente.ScontoCassa = movimento.ScontoCassa;

                        daricreare = true;
                    }
                    else
                    {
                        // The cast throws if the movement has no IdClifor.
                        partita.IdClifor = (int)movimento.IdClifor;
                        partita.DataDocumento = movimento.DataDocumento;
                        partita.NumeroDocumento = movimento.NumeroDocumento;
                        
                        PartiteAperte.AggiornaPartita(partita);
                        foreach (Partitescadenze scadenza in partita.ListaScadenze)
                        {
                            // Only due dates linked to a bill have that bill moved to the new
                            // customer/supplier.
                            if (!FunzioniNumeriche.IsNullOrZero(scadenza.IdEffetto))
							   Effetti.AggiornaEffettoClifor(scadenza.IdEffetto, partita.IdClifor, scadenza.Id, swRaggruppamentoEffetti);
                        }
                    }
                }
            } 
                

            if (daricreare)
            {
                // Due dates start from the document date unless a non-empty DataDecorrenza is
                // given.
                DateTime ladata = movimento.DataDocumento;
                decimal totdoc = movimento.TotaleDocumento;

                // Reverse charge tax is not payable to the counterpart, so it is removed: total
                // 1220 with reverse charge 220 gives 1000.
                totdoc = FunzioniNumeriche.SottraiValore(totdoc, movimento.ImportoReverseCee).Value;

                decimal totimposta = movimento.TotaleImposta;
                totimposta = FunzioniNumeriche.SottraiValore(totimposta, movimento.ImportoReverseCee).Value;

                if (!FunzioniNumeriche.IsNullOrZero(DataDecorrenza))
                    ladata = (DateTime)DataDecorrenza;

                decimal totimpostasplit = 0;
               
                // Split payment is only handled when TipoRichiesta is "C". It only counts lines
                // whose VAT code has exactly this print description. Lines of type "A" subtract
                // their tax, so lines with tax 22 and 11 (the second of type "A") give 11.
                if (TipoRichiesta == "C")
                {
                    foreach (Movimentimagazzinoarticoli movimag in movimento.ListaMovimentiArticoli)
                    {
                        Codiciiva coint = ArchiviProvider.GetCodiciIva(movimag.CodiceIva);

                        if (coint != null && coint.DescrizioneStampa == "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI")
                        {
                            if (movimag.TipoRigo != "A")
                                totimpostasplit += FunzioniNumeriche.ToDecimal(movimag.TotaleImposta);
                            else
                                totimpostasplit -= FunzioniNumeriche.ToDecimal(movimag.TotaleImposta);
                        }
                    }
                }
                // With total 1220 and split payment tax 220, the open item is built on 1000.
                totdoc = totdoc - totimpostasplit;

                // documento is dereferenced here, so it must be non-null whenever the open item is
                // recreated.
                Certificazioni certificazioni = CalcoloRitenutaAcconto( movimento, TipoRichiesta, documento.TipoDocumentoStampa );
                // When withholding tax, pension fund, Enasarco or ENPAM apply and the net payable
                // is not zero, the net payable and bridator tax replace the totals worked out above.
                if (certificazioni.NettoPagare != 0 && (certificazioni.RitenutaAcconto != 0 || certificazioni.ImportoContributoCassa != 0 || !FunzioniNumeriche.IsNullOrZero(certificazioni.Enasarco)
                  || !FunzioniNumeriche.IsNullOrZero(certificazioni.ContributoENPAMMensile) || !FunzioniNumeriche.IsNullOrZero(certificazioni.ContributoENPAMConguaglio)))
                {
                    totdoc = certificazioni.NettoPagare;
                    totimposta = certificazioni.Imposta;                    
                }

                // A "-" VAT update negates both amounts, turning 1000 into -1000.
                if (AggiornamentoIva == "-")
                {
                    totdoc *= -1;
                    totimposta *= -1;
                }
              
                // The due dates are computed from ladata, the payment code and the cash discount;
                // movement Id links the open item back to this movement.
                partita = PartiteAperte.CreaPartita(IdAttivita, (int)movimento.IdClifor, TipoRichiesta, movimento.DataDocumento,
                    movimento.NumeroDocumento, ladata, string.Empty, totdoc, 0, movimento.Id, 0,
                    movimento.CodicePagamento, codicetipoeffetto, totimposta, movimento.ScontoCassa, swaggiorna);

                // Bills are created only for subtype "E", an open item of type "C", and only when
                // swaggiorna is true.
                if (sottotipotipoeffetto == "E" && partita.Tipo == "C" && swaggiorna)
                    Effetti.CreaEffetti(partita, codicetipoeffetto, movimento.Iban, swRaggruppamentoEffetti);

                dadata = null;

                // A mismatch between the open item amount and totdoc only shows an error; the open
                // item is still returned.
                if (partita.Importo != totdoc)
                    MessageBox.Show("Totale scadenze non corretto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);                   
            }

            return partita;
        }

        /// <summary>
        /// Resets ImportoReverseCee to null, then adds the tax of each VAT line that qualifies.
        /// With intra purchases every line qualifies. With reverse charge only lines whose code has
        /// AutofatturaReverseCharge set qualify. It stays null when there are no VAT lines or none
        /// qualifies.
        /// </summary>
        public static void CalcoloReverseCee(Movimentimagazzino movimento, bool? swIntraAcquisti, bool? swReverseCharge)
        {
            movimento.ImportoReverseCee = null;
            if (movimento.ListaMovimentiIva == null || movimento.ListaMovimentiIva.Count() == 0)
                return;

            foreach (Movimentimagazzinoiva movimagiva in movimento.ListaMovimentiIva)
            {
                Codiciiva codiciiva = ArchiviProvider.GetCodiciIva(movimagiva.CodiceIva);
                if (swIntraAcquisti == true || (swReverseCharge == true && codiciiva.AutofatturaReverseCharge))
                    movimento.ImportoReverseCee = FunzioniNumeriche.AggiungiValore(movimento.ImportoReverseCee, movimagiva.Imposta);
            }
        }

        /// <summary>
        /// Filters on current company, document type id, inclusive date range and, when idclifor is
        /// not null, one customer/supplier. Only movements with IdFatturaDifferita still null are
        /// taken, so ones already invoiced are excluded.
        /// </summary>
        public static ObservableCollection<Movimentimagazzino> LeggiDDTDaFatturare(int iddocumentomagazzino, DateTime dalladata, DateTime alladata, int? idclifor)
        {
            var listadarestituire = new ObservableCollection<Movimentimagazzino>();
            List<Libreria.Model.movimentimagazzino> lista;
            
            using (LibreriaDBContext ldb = new LibreriaDBContext())
            {
                lista = ldb.movimentimagazzino.Where(Tmovmag => Tmovmag.IdAzienda == InfoGlobali.IdAziendaCorrente && Tmovmag.IdDocumentiMagazzino == iddocumentomagazzino &&
                                                                Tmovmag.DataDocumento >= dalladata && Tmovmag.DataDocumento <= alladata && 
                                                                (idclifor == null || Tmovmag.IdClifor == idclifor) && Tmovmag.IdFatturaDifferita == null )
                                              .Select(Tmovmag => new { testata = Tmovmag }).AsEnumerable().Select(x => x.testata).ToList();

                foreach (var item in lista)
                {
                    var itemconpropieta = new Movimentimagazzino();
                    GestioneDB.CopiaProprieta(item, itemconpropieta);
                    // Fills the article lines of each header while the context is still open.
                    LetturaArticoli(itemconpropieta);
                    listadarestituire.Add(itemconpropieta);
                }
            }
           
            // Sorting happens in memory after loading, by document date and then document number.
            var listaordinata = new ObservableCollection<Movimentimagazzino>(listadarestituire.OrderBy(o => o.DataDocumento).ThenBy(o => o.NumeroDocumento).ToList());
            
            return listaordinata;
        }

        /// <summary>
        /// Inserts when Id is 0, otherwise updates the row with that Id; First throws if that row
        /// no longer exists.
        /// </summary>
        public static void AggiornaAllegato(Documentiallegati itemdarec)
        {
            using (LibreriaDBContext ldb = new LibreriaDBContext())
            {
                Libreria.Model.documentiallegati item = null;
                if (itemdarec.Id == 0)
                    item = new Libreria.Model.documentiallegati();
                else
                    item = ldb.documentiallegati.First(z => z.Id == itemdarec.Id);

                // Properties are copied before Add so the new entity is tracked with its values.
                GestioneDB.CopiaProprieta(itemdarec, item);

                if (itemdarec.Id == 0)
                    ldb.documentiallegati.Add(item);

                var flag = GestioneDB.Salvadati(ldb);
                if (flag)
                {

                    // Salvadati can succeed and still leave the key at zero; the new row is
                    // removed and added again so that the second save fills in bridator generated Id.
                    if (item.Id == 0)
                    {
                        ldb.documentiallegati.Remove(item);
                        ldb.SaveChanges();
                        ldb.documentiallegati.Add(item);
                        ldb.SaveChanges();
                    }
                    // The caller's Id is written back only when Salvadati reports success.
                    itemdarec.Id = item.Id;
                }
            }
        }

        /// <summary>
        /// Returns the first attachment for the given origin and id; when none exists, the result
        /// is a new object with default values, Id 0.
        /// </summary>
        public static Documentiallegati LeggiAllegato(int id, string provenienza)
        {
            var itemconpropieta = new Documentiallegati();

            Libreria.Model.documentiallegati item;
            using (LibreriaDBContext ldb = new LibreriaDBContext())
            {
                item = ldb.documentiallegati.FirstOrDefault(x => x.Provenienza == provenienza && x.IdProvenienza == id);
                if (item != null)
                    GestioneDB.CopiaProprieta(item, itemconpropieta);
            }

            return itemconpropieta;
        }

        /// <summary>
        /// Deletes every attachment row for the origin and id with parameterized SQL, bypassing the
        /// change tracker.
        /// </summary>
        public static void CancellaAllegato(string provenienza, int idprovenienza)
        {
            String sql = "delete from documentiallegati where Provenienza = @provenienza and IdProvenienza = @idprovenienza ";

            using (LibreriaDBContext ldb = new LibreriaDBContext())
            {
                using (DbCommand dbcmd = ldb.Database.GetDbConnection().CreateCommand())
                {
                    dbcmd.CommandText = sql;
                    dbcmd.Parameters.Add(Varie.ImpostaParametro("@provenienza", provenienza, DbType.String));
                    dbcmd.Parameters.Add(Varie.ImpostaParametro("@idprovenienza", idprovenienza, DbType.Int32));

                    // The command is created on the context's underlying connection, which has to
                    // be opened explicitly before ExecuteNonQuery.
                    ldb.Database.OpenConnection();
                    dbcmd.ExecuteNonQuery();                   
                }
            }
        }
    }
}
