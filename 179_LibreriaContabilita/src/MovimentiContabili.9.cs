/*
 * Loads the entry lines that carry a DataInizioRateo/DataFineRateo period for a financial year. It
 * spreads each line's amount over that period and writes the share for one span into a
 * rateirisconti row, and it can delete those rows. It also reads and deletes the movimenticosti
 * rows tied to an entry line. LeggiRateiRisconti builds PrimaNotaRateirisconti items with their
 * stored calculation rows attached. CalcoloRateiRisconti walks those items and, through
 * ScriviRateoRisconto, fills one calculation row per item, which AggiornaRateiRisconti persists on
 * request. Each database method opens and disposes its own LibreriaDBContext, so state passes
 * between calls only through the item objects, whose Id is written back after an insert.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;

using LibreriaContabilita.Model;
using LibreriaContabilita.DataAccess;

using Libreria;
using Libreria.Model;
using Libreria.DataContext;

namespace LibreriaContabilita
{
    public static partial class MovimentiContabili
    {
        /// <summary>
        /// Loads each entry line with a non-null DataInizioRateo whose parent primanota is in the
        /// given exercise and, unless idattivita is 0, in the given activity; each item carries
        /// copies of its stored rateirisconti rows.
        /// </summary>
        public static ObservableCollection<PrimaNotaRateirisconti> LeggiRateiRisconti(int idattivita,int esercizio)
        {
            ObservableCollection<PrimaNotaRateirisconti> ListaPNRR = new ObservableCollection<PrimaNotaRateirisconti>();
           
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                
                // The join casts pn.Id to int? to match the line's nullable IdPrimaNota, and the
                // calcoli subquery brings each line's stored calculation rows back with the line
                // in the same projection.
                var queryele= from Tpni in DNROC.primanotaconti
                              join pn in DNROC.primanota 
                              on new { IdPrimaNota = Tpni.IdPrimaNota } equals new { IdPrimaNota = (int?)pn.Id }
                              where (true && (idattivita == 0 || pn.IdAttivita == idattivita) && (pn.Esercizio == esercizio) && Tpni.DataInizioRateo!=null)
                              select new {movcon=Tpni,priman=pn,calcoli=DNROC.rateirisconti.Where(Trr=>Trr.IdPrimaNotaConti==Tpni.Id).ToList() };


                // ToList runs the query while the context is still open, so the loop below works
                // on data already loaded.
                var listaele = queryele.ToList();

                foreach(var ele in listaele)
                {
                    PrimaNotaRateirisconti itempn = new PrimaNotaRateirisconti();

                    itempn.Id = ele.movcon.Id;
                    itempn.IdPrimaNota = (int)ele.movcon.IdPrimaNota;
                    itempn.Esercizio = ele.priman.Esercizio;
                    itempn.DataRegistrazione = ele.priman.DataRegistrazione;
                    itempn.NumeroRegistrazione = ele.priman.NumeroRegistrazione;
                    itempn.DataDocumento = ele.priman.DataDocumento;
                    itempn.NumeroDocumento = ele.priman.NumeroDocumento;
                    itempn.TipoConto = ele.movcon.TipoConto;
                    itempn.IdScheda = ele.movcon.IdScheda;
                    // Counterpart type and id come from the parent registration, not the line;
                    // CalcoloRateiRisconti chooses customer, supplier or generic handling from
                    // TipoPartita.
                    itempn.TipoPartita = ele.priman.TipoContropartita;
                    itempn.IdPartita =ele.priman.Contropartita;

                    // A non-zero Dare amount makes the item Segno "D"; otherwise the Avere amount
                    // is taken with Segno "A", which the generic branch of CalcoloRateiRisconti
                    // uses to pick the row type.
                    if (!ele.movcon.ImportoDare.IsNullOrZero())
                    { itempn.Importo = ele.movcon.ImportoDare.Value; itempn.Segno = "D"; }
                    else
                    { itempn.Importo = ele.movcon.ImportoAvere.Value; itempn.Segno = "A"; }

                    itempn.DataInizioRateo = ele.movcon.DataInizioRateo.Value;
                    itempn.DataFineRateo = ele.movcon.DataFineRateo.Value;
                    itempn.CalcoloDateRateiRisconti = ele.movcon.CalcoloDateRateiRisconti;
                    itempn.swRateoRiscontoNoContabilita = ele.movcon.swRateoRiscontoNoContabilita;

                    itempn.ListaRateiRisconti = new ObservableCollection<Rateirisconti>();

                    // Each stored row becomes a new Rateirisconti via GestioneDB.CopiaProprieta;
                    // ScriviRateoRisconto later reuses the first of these instead of adding
                    // another.
                    foreach (Libreria.Model.rateirisconti ratirisc in ele.calcoli)
                    {
                        Rateirisconti itemdarec = new Rateirisconti();

                        GestioneDB.CopiaProprieta<Libreria.Model.rateirisconti, Rateirisconti>(ratirisc, itemdarec);

                        itempn.ListaRateiRisconti.Add(itemdarec);

                    }

                    ListaPNRR.Add(itempn);

                }

              
            }

            // Sorting happens in memory after the context is disposed; equal registration dates
            // are ordered by NumeroRegistrazione.
            ObservableCollection<PrimaNotaRateirisconti> newlista = new ObservableCollection<PrimaNotaRateirisconti>(ListaPNRR.OrderBy(d => d.DataRegistrazione).ThenBy(n => n.NumeroRegistrazione));

            return newlista;
        }

        /// <summary>
        /// Computes one calculation row per item, skipping items that already have rows unless
        /// swricalcolo is set, and saves them only when swaggiorna is set; returns true whenever
        /// the list has at least one item, even if nothing was computed.
        /// </summary>
        public static bool CalcoloRateiRisconti(ObservableCollection<PrimaNotaRateirisconti> ListaPNRateiRistonti, bool swaggiorna,bool swricalcolo)
        {
            
            int durata = 0;

            bool swaggdata = false;

            // "G" measures periods in days with both ends counted; any other setting measures them
            // in whole months through calcolamesi.
            string tiporateo= ArchiviProvider.GetDgContabilita().TipoCalcoloRateiRisconti;

            foreach(PrimaNotaRateirisconti itempn in ListaPNRateiRistonti)
            {
                swaggdata = true;

                // Forcing a recalculation on an item with rows makes ScriviRateoRisconto overwrite
                // its first row rather than add one.
                if (itempn.ListaRateiRisconti.Count() == 0 || swricalcolo)
                {

                    // Days example: 2023-11-01 to 2024-04-30 gives 181 + 1 = 182.
                    if (tiporateo == "G")
                        durata = (itempn.DataFineRateo - itempn.DataInizioRateo).Days+1;
                    else
                        durata = calcolamesi(itempn.DataInizioRateo, itempn.DataFineRateo);

                    // Amount per day or per month, kept with Arrotonda(6); for the example with
                    // Importo 1820 this is 10.
                    decimal importoacalcolo = (itempn.Importo / durata).Arrotonda(6);

                    decimal importocompleto = itempn.Importo;

                    int anninizio = itempn.DataInizioRateo.Year;
                    int annifine = itempn.DataFineRateo.Year;
                    int annodocumento = itempn.DataRegistrazione.Year;

                    DateTime datainizio = new DateTime();
                    DateTime datafine = new DateTime();

                    // The window is the calendar year in which the period starts, clipped to the
                    // period's own start and end, so it covers the part of the period inside its
                    // first year.
                    datainizio = new DateTime(anninizio, 1, 1);
                    datafine = new DateTime(anninizio, 12, 31);

                    if (datainizio < itempn.DataInizioRateo)
                        datainizio = itempn.DataInizioRateo;

                    if (datafine > itempn.DataFineRateo)
                        datafine = itempn.DataFineRateo;

                    int durataanno = 0;
                    
                    // For the example the window runs 2023-11-01 to 2023-12-31, giving 61 days.
                    if (tiporateo == "G")
                        durataanno = (datafine - datainizio).Days+1;
                    else
                        durataanno = calcolamesi(datainizio, datafine);

                    // Only C, F, null, "" and "G" are handled; any other TipoPartita, or any
                    // CalcoloDateRateiRisconti other than "A" or "P", writes nothing for the item.
                    switch (itempn.TipoPartita)
                    {
                        case "C":
                            #region Gestione Rateo/Risconto Cliente
                            // Customer lines write RISP in "A" mode and RATA in "P" mode.
                            switch (itempn.CalcoloDateRateiRisconti)
                            {
                                case "A"://anno
                                    // When the period starts in the registration year the span
                                    // becomes the part after that year: 182 − 61 = 121 days, so 10
                                    // × 121 = 1210 is written; a period entirely inside that year
                                    // gives a span of 0 and an amount of 0.
                                    if (datainizio.Year == itempn.DataRegistrazione.Year)
                                        durataanno = durata - durataanno;

                                    // A span equal to the whole period writes the full Importo
                                    // with durata 1 instead of the per-unit amount multiplied
                                    // back.
                                    if (durataanno == durata)
                                        ScriviRateoRisconto(itempn, annodocumento, importocompleto, 1, "RISP", swaggiorna);
                                    else
                                        ScriviRateoRisconto(itempn, annodocumento, importoacalcolo, durataanno, "RISP", swaggiorna);
                                   
                                        break;

                                // "P" mode keeps the first-year span, so the example writes 10 ×
                                // 61 = 610.
                                case "P"://periodo
                                   

                                    if (durataanno == durata)
                                        ScriviRateoRisconto(itempn, annodocumento, importocompleto, 1, "RATA", swaggiorna);
                                    else
                                        ScriviRateoRisconto(itempn, annodocumento, importoacalcolo, durataanno, "RATA", swaggiorna);
                                    break;

                            }
                            #endregion
                            break;
                        case "F":
                            #region Gestione Rateo/Risconto Fornitore
                            // Supplier lines write RISA in "A" mode and RATP in "P" mode, the
                            // other pair from the customer branch.
                            switch (itempn.CalcoloDateRateiRisconti)
                            {
                                case "A"://anno

                                    if (datainizio.Year == itempn.DataRegistrazione.Year)
                                        durataanno = durata - durataanno;

                                    if (durataanno == durata)
                                        ScriviRateoRisconto(itempn, annodocumento, importocompleto, 1, "RISA", swaggiorna);
                                    else
                                        ScriviRateoRisconto(itempn, annodocumento, importoacalcolo, durataanno, "RISA", swaggiorna);

                                    break;

                                case "P"://periodo


                                    if (durataanno == durata)
                                        ScriviRateoRisconto(itempn, annodocumento, importocompleto, 1, "RATP", swaggiorna);
                                    else
                                        ScriviRateoRisconto(itempn, annodocumento, importoacalcolo, durataanno, "RATP", swaggiorna);
                                    break;

                            }
                            #endregion

                            break;

                        // Generic lines choose from the sign: Dare gives RISA or RATP like a
                        // supplier, Avere gives RISP or RATA like a customer.
                        case null:
                        case "":
                        case "G":
                            #region Gestione Rateo/Risconto Generico
                            switch (itempn.CalcoloDateRateiRisconti)
                            {
                                case "A"://anno
                                    if (datainizio.Year == itempn.DataRegistrazione.Year)
                                        durataanno = durata - durataanno;

                                    if (durataanno == durata)
                                    {
                                        if (itempn.Segno == "D")
                                            ScriviRateoRisconto(itempn, annodocumento, importocompleto, 1, "RISA", swaggiorna);
                                        else
                                            ScriviRateoRisconto(itempn, annodocumento, importocompleto, 1, "RISP", swaggiorna);
                                        
                                    }
                                    else
                                    {
                                        if (itempn.Segno == "D")
                                            ScriviRateoRisconto(itempn, annodocumento, importoacalcolo, durataanno, "RISA", swaggiorna);
                                        else
                                            ScriviRateoRisconto(itempn, annodocumento, importoacalcolo, durataanno, "RISP", swaggiorna);
                                    }
                                    break;

                                case "P"://periodo

                               
                                    if (durataanno == durata)
                                    {
                                        if (itempn.Segno == "D")
                                            ScriviRateoRisconto(itempn, annodocumento, importocompleto, 1, "RATP", swaggiorna);
                                        else
                                            ScriviRateoRisconto(itempn, annodocumento, importocompleto, 1, "RATA", swaggiorna);
                                    }
                                    else
                                    {
                                        if (itempn.Segno == "D")
                                            ScriviRateoRisconto(itempn, annodocumento, importoacalcolo, durataanno, "RATP", swaggiorna);
                                        else
                                            ScriviRateoRisconto(itempn, annodocumento, importoacalcolo, durataanno, "RATA", swaggiorna);
                                    }

                                    break;

                            }
                            #endregion
                            break;
                    }
                }
            }

            return swaggdata;
        }

        /// <summary>
        /// Months are year difference × 12 plus month difference plus day difference / 30, raised
        /// to the next integer when fractional: 2023-11-01 to 2024-04-30 gives 12 − 7 + 29/30 ≈
        /// 5.97, so 6; 2024-01-15 to 2024-03-15 gives exactly 2.
        /// </summary>
        public static int calcolamesi(DateTime datainizio, DateTime datafine)
        {
            decimal nummesi = ((datafine.Year - datainizio.Year) * 12);
            decimal nummese = (datafine.Month - datainizio.Month);
            decimal numgiorni = (decimal)(datafine.Day - datainizio.Day) / 30;
            nummesi = nummesi + nummese + numgiorni;
            int imesi = (int)nummesi;
            // The cast drops the fraction, so a mismatch with the decimal value means one more
            // month is counted.
            if (imesi != nummesi)
                imesi++;

            return imesi;
        }
         
        /// <summary>
        /// An item keeps a single calculation row: the first row in its list is reused and
        /// overwritten, and a new one is made only when the list is empty.
        /// </summary>
        public static void ScriviRateoRisconto(PrimaNotaRateirisconti itempn, int anno, decimal importo, int durata, string tipo, bool swaggiorna)
        {
            Rateirisconti itemrr = itempn.ListaRateiRisconti.FirstOrDefault();

            if (itemrr == null)
                itemrr = new Rateirisconti();

            itemrr.IdPrimaNotaConti = itempn.Id;
            itemrr.EsercizioCalcolo = anno;
            itemrr.TipoRateoRisconto = tipo;
            // The stored amount is the per-unit amount times the span through Arrotonda(2); the
            // full-period case arrives as Importo × 1.
            itemrr.ImportoCalcolo = (importo * durata).Arrotonda(2);

            // A row with Id 0 is new and is added to the list; a row read from the database is
            // already in it.
            if(itemrr.Id==0)
                itempn.ListaRateiRisconti.Add(itemrr);

            // Without swaggiorna the row changes only in memory.
            if(swaggiorna)
                 AggiornaRateiRisconti(itemrr);
            
        }
        /// <summary>
        /// A row with Id 0 is inserted; otherwise the stored row with that Id is loaded and
        /// overwritten from the item, all inside one short-lived context.
        /// </summary>
        public static void AggiornaRateiRisconti(Rateirisconti itemdarec)
        {
            using(LibreriaDBContext DNROC=new LibreriaDBContext())
            {
                Libreria.Model.rateirisconti record =null;

                if(itemdarec.Id==0)
                    record = new Libreria.Model.rateirisconti();
                else
                    record = DNROC.rateirisconti.Where(z=>z.Id == itemdarec.Id).FirstOrDefault();

                GestioneDB.CopiaProprieta<Rateirisconti, Libreria.Model.rateirisconti>(itemdarec, record);

                if (itemdarec.Id == 0)
                    DNROC.rateirisconti.Add(record);

                // The generated Id is copied back only when the save succeeds, so a later call for
                // the same row updates it instead of inserting again; on failure Id stays 0.
                bool esito = GestioneDB.Salvadati(DNROC);

                if(esito)
                    itemdarec.Id = record.Id;

            }
        }

        /// <summary>
        /// Removes every calculation row of one entry line and saves them together.
        /// </summary>
        private static void CancellaRateiRisconti(int idprimanotaconti)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (Libreria.Model.rateirisconti record in from x in DNROC.rateirisconti where x.IdPrimaNotaConti == idprimanotaconti select x)
                {
                    DNROC.rateirisconti.Remove(record);
                }

                GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// Deletes the single stored row matching the item's Id; the item itself stays in any list
        /// that holds it.
        /// </summary>
        public static void CancellaRateoRisconto(Rateirisconti itemrr)
        {
            using(LibreriaDBContext DNROC=new LibreriaDBContext())
            {
                Libreria.Model.rateirisconti item = DNROC.rateirisconti.Where(z => z.Id == itemrr.Id).FirstOrDefault();

                DNROC.rateirisconti.Remove(item);

                GestioneDB.Salvadati(DNROC);
                   
            }
        }
    
        /// <summary>
        /// Returns copies of the movimenticosti rows of one entry line, made with
        /// GestioneDB.CopiaProprieta; the list is empty when the line has none.
        /// </summary>
        public static ObservableCollection<Movimenticosti> LeggiCosti(int idprimanotaconti)
        {
            ObservableCollection<Movimenticosti> ListaCosti = new ObservableCollection<Movimenticosti>();
          
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var Query = from Tcc in DNROC.movimenticosti where Tcc.IdPrimaNotaConti == idprimanotaconti select new { cc = Tcc };

                var list = Query.ToList();

                foreach (var ele in list)
                {
                    Movimenticosti record = new Movimenticosti();
                 
                    GestioneDB.CopiaProprieta<Libreria.Model.movimenticosti, Movimenticosti>(ele.cc,record);

                    ListaCosti.Add(record);
                }
            }

            return ListaCosti;
        }
        /// <summary>
        /// Deletes all movimenticosti rows of one entry line with one save; a line without rows
        /// still calls Salvadati, with nothing to remove.
        /// </summary>
        public static void CancellaCosti(int idprimanotaconti)
        {
            using(LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (Libreria.Model.movimenticosti record in from x in DNROC.movimenticosti where x.IdPrimaNotaConti == idprimanotaconti select x)
                {
                    DNROC.movimenticosti.Remove(record);
                }
                GestioneDB.Salvadati(DNROC);
            }
        }
     
    }
}
