/*
 * Helpers for the item lines of warehouse documents. They pick a line's load or unload coefficient
 * and measure flags from the article's units, load lines with their lookup codes, convert entered
 * quantity and price into stored values, and total the document. CalcoloTotaliArticolo ties the
 * line steps together: it computes line amounts, blocks under-cost sales, updates the line and
 * optionally the document totals, and may add a promotional discount line by calling itself. Data
 * moves between methods through the movement and line objects passed in, not through fields, and
 * each database read opens its own short-lived context. CalcoloNettoPagare runs
 * CalcoloImpostaSplit first so that the split VAT it subtracts is current.
 */
using Libreria;
using Libreria.DataContext;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Windows;

namespace LibreriaMagazzino
{
    public static partial class MovimentiMagazzino
    {
        #region coefficienteunitamisura

        //-----
        public static void coefficienteUnitaMisura(Articoli articolo, Documentimagazzino documento, Movimentimagazzinoarticoli movimentoarticolo,
            ref bool swCoefficiente, ref bool swMisura)
        {
            // Sets the two ref flags and the line's CoefficienteCaricoScarico from the article's
            // unit list. With no article or an empty list, the flags and coefficient stay as the
            // caller passed them, and only the excise fields below may change. swCoefficiente is
            // set true here and turned off when the chosen unit's relevant type is "P"; swMisura
            // changes only for the three measure types in the last switch.
            if (articolo != null && (articolo.ListaUnitaMisure != null && articolo.ListaUnitaMisure.Count() != 0))
            {
                swCoefficiente = true;

                Articoliunitamisure unitamis = new();
                // The unit is chosen in fallback order: the one matching the line's unit id, then
                // the entry whose Id is 0, then the first in the list. Because the list has at
                // least one entry, unitamis is never null after this.
                unitamis = articolo.ListaUnitaMisure.Where(x => x.IdUnitaMisure == movimentoarticolo.IdUnitaMisura).FirstOrDefault();
                if (unitamis == null) unitamis = articolo.ListaUnitaMisure.Where(x => x.Id == 0).FirstOrDefault();
                if (unitamis == null) unitamis = articolo.ListaUnitaMisure.FirstOrDefault();

                // EsistenzaQuantita picks the side that applies: "+" and "S" take the load
                // coefficient and load type, "-" takes the unload pair, and any other value defers
                // to the document-type table.
                switch (documento.EsistenzaQuantita)
                {
                    case "+":
                    case "S":
                        // An existing line keeps bridator saved coefficient; the unit's coefficient is
                        // applied only to new lines (Id 0) or lines whose coefficient is null or
                        // zero.
                        if (movimentoarticolo.Id == 0 || movimentoarticolo.CoefficienteCaricoScarico.IsNullOrZero() == true)
                            movimentoarticolo.CoefficienteCaricoScarico = unitamis.CoefficienteCarico;
                        // A "P" type clears the coefficient even if it was just set, and tells the
                        // caller through swCoefficiente that no coefficient applies.
                        if (unitamis.TipoCarico == "P")
                        {
                            swCoefficiente = false;
                            movimentoarticolo.CoefficienteCaricoScarico = null;
                        }
                        break;
                    case "-":
                        if (movimentoarticolo.Id == 0 || movimentoarticolo.CoefficienteCaricoScarico.IsNullOrZero() == true)
                            movimentoarticolo.CoefficienteCaricoScarico = unitamis.CoefficienteScarico;
                        if (unitamis.TipoSCarico == "P")
                        {
                            swCoefficiente = false;
                            movimentoarticolo.CoefficienteCaricoScarico = null;
                        }
                        break;
                    default:
                        // For other stock signs, the tabelle row with type 74 and the document
                        // type as code decides. Only when its Sottotipo is "S" does the request
                        // type choose the side, "F" as load and "C" as unload. Any other Sottotipo
                        // or request type leaves the coefficient as it was.
                        using (var dbn = new LibreriaFilesContext())
                        {
                            Libreria.Model.tabelle ditta = dbn.tabelle.Where(dati => dati.IdTipitabelle == 74 && dati.Codice == documento.TipoDocumento).FirstOrDefault();
                            if (ditta.Sottotipo == "S")
                            {
                                if (documento.TipoRichiesta == "F")
                                {
                                    if (movimentoarticolo.Id == 0 || movimentoarticolo.CoefficienteCaricoScarico.IsNullOrZero() == true)
                                        movimentoarticolo.CoefficienteCaricoScarico = unitamis.CoefficienteCarico;

                                    if (unitamis.TipoCarico == "P")
                                    {
                                        swCoefficiente = false;
                                        movimentoarticolo.CoefficienteCaricoScarico = null;
                                    }
                                }
                                if (documento.TipoRichiesta == "C")
                                {
                                    if (movimentoarticolo.Id == 0 || movimentoarticolo.CoefficienteCaricoScarico.IsNullOrZero() == true)
                                        movimentoarticolo.CoefficienteCaricoScarico = unitamis.CoefficienteScarico;
                                    if (unitamis.TipoSCarico == "P")
                                    {
                                        swCoefficiente = false;
                                        movimentoarticolo.CoefficienteCaricoScarico = null;
                                    }
                                }
                            }
                        }
                        break;
                }
                // This runs after the switch, so INV and NC documents end with a null coefficient
                // whatever the unit said, while swCoefficiente keeps the value set above.
                if (documento.TipoDocumento == "INV" || documento.TipoDocumento == "NC")
                    movimentoarticolo.CoefficienteCaricoScarico = null;

                // TipoMisura values other than these three leave swMisura as passed in.
                switch (unitamis.TipoMisura)
                {
                    case "PEZZI":
                    case "CORPO":
                        swMisura = false;
                        break;
                    case "PERSONAL":
                        swMisura = true;
                        break;
                }
            }

            // Excise data: the capacity is always overwritten from the article, while the two
            // grade values are filled only when the line has none, so grades already on a line are
            // kept.
            if (articolo != null)
            {
                movimentoarticolo.utifCapacita = articolo.UtfCapacita;
                if (movimentoarticolo.utifGrado01.IsNullOrZero() == true) movimentoarticolo.utifGrado01 = articolo.UtfGrado01;
                if (movimentoarticolo.utifGrado02.IsNullOrZero() == true) movimentoarticolo.utifGrado02 = articolo.UtfGrado02;
            }
        }

        //-----
        public static void LetturaArticoli(Movimentimagazzino movimento)
        {
            // Loads the movement's lines, then fills display fields by looking each id up in its
            // own table within one context. Ids that are null or zero are skipped. A unit, deposit
            // or account id with no matching row leaves that display field unchanged.
            movimento.ListaMovimentiArticoli = LeggiArticoli(movimento.Id);
            using (var dbn = new LibreriaDBContext())
            {
                foreach (var itema in movimento.ListaMovimentiArticoli)
                {
                    if (itema.IdUnitaMisura.IsNullOrZero() == false)
                    {
                        var rigaum = dbn.unitamisure.Where(x => x.Id == itema.IdUnitaMisura).FirstOrDefault();
                        if (rigaum != null) itema.CodiceUM = rigaum.Codice;
                    }
                    //Depositi
                    if (itema.IdDeposito.IsNullOrZero() == false)
                    {
                        var rigaum = dbn.deposito.Where(x => x.Id == itema.IdDeposito).FirstOrDefault();
                        if (rigaum != null) itema.CodiceDeposito = rigaum.Codice;
                    }
                    //schede contabili
                    if (itema.IdSottoconto.IsNullOrZero() == false)
                    {
                        var rigaum = dbn.schedecontabili.Where(x => x.Id == itema.IdSottoconto).FirstOrDefault();
                        if (rigaum != null) itema.DescrizioneSottoconto = rigaum.Descrizione;
                    }
                    //articoli
                    if (itema.IdArticolo.IsNullOrZero() == false)
                    {
                        var rigaar = dbn.articoli.Where(x => x.Id == itema.IdArticolo).FirstOrDefault();
                        // A line with an article id is given the article's code and trimmed
                        // description; a line without one shows bridator own row description.
                        itema.CodiceArticolo = rigaar.Codice;
                        itema.DescrizioneMovimento = rigaar.Descrizione.Trim();
                    }
                    else
                    {
                        itema.DescrizioneMovimento = itema.DescrizioneRigo;
                    }
                }
            }
            // The list property ends up holding a new collection instance ordered by Rigo, not the
            // one LeggiArticoli returned.
            movimento.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>(movimento.ListaMovimentiArticoli.OrderBy(x => x.Rigo));
        }

        #endregion coefficienteunitamisura

        //---------
        public static string TipoRigoTotali(string tiporigo)
        {
            // Maps a line type code to its label for totals; any other code, including null,
            // yields an empty string.
            string digrigo = string.Empty;
            switch (tiporigo)
            {
                case "O":
                    digrigo = "Omaggio";
                    break;

                case "S":
                    digrigo = "Spese";
                    break;

                case "V":
                    digrigo = "Solo IVA";
                    break;

                case "A":
                    digrigo = "Acconto";
                    break;
            }
            return digrigo;
        }

        //
        public static ObservableCollection<Movimentimagazzinodistinta> LeggiDistintaArticolo(int id)
        {
            // Reads the bill rows of one article line without tracking and copies each into a
            // fresh object with CopiaProprieta before adding it. When nothing matches, the result
            // is an empty collection.
            ObservableCollection<Movimentimagazzinodistinta> Lista = new ObservableCollection<Movimentimagazzinodistinta>();
            using (var dbn = new LibreriaDBContext())
            {
                var result = dbn.movimentimagazzinodistinta.Where(Tdistinta => Tdistinta.IdMovimentiMagazzinoArticoli == id).Select(Tdistinta => new { distinta = Tdistinta }).AsNoTracking().ToList();
                foreach (var itemr in result)
                {
                    Movimentimagazzinodistinta righemovkit = new();
                    itemr.distinta.CopiaProprieta(righemovkit);
                    Lista.Add(righemovkit);
                }
                return Lista;
            }
        }

        /// <summary>
        /// The item lines of the movement with this id, in line order, each copied into a new
        /// object (LetturaArticoli then fills their display fields).
        /// </summary>
        public static ObservableCollection<Movimentimagazzinoarticoli> LeggiArticoli(int idmovimento)
        {
            ObservableCollection<Movimentimagazzinoarticoli> Lista = new ObservableCollection<Movimentimagazzinoarticoli>();
            using (var dbn = new LibreriaDBContext())
            {
                // AsNoTracking keeps these entities out of this context, which is disposed on
                // return. The caller receives the CopiaProprieta targets, not these rows.
                var result = dbn.movimentimagazzinoarticoli.Where(Tart => Tart.IdMovimentoMagazzino == idmovimento).OrderBy(Tart => Tart.Rigo).AsNoTracking().ToList();
                foreach (var itemr in result)
                {
                    Movimentimagazzinoarticoli rigo = new();
                    itemr.CopiaProprieta(rigo);
                    Lista.Add(rigo);
                }
                return Lista;
            }
        }

        //
        public static void CalcoloQuantita(decimal? quantitaimputata, Movimentimagazzinoarticoli articolorigo, Dgmagazzino dgm)
        {
            // Runs only when both the entered quantity and the article id are non-null and
            // nonzero; otherwise Quantita keeps its previous value. Each step rounds to
            // CifreDecimaliQuantita. Example: an entered 2 with coefficient 12 gives 24, and a
            // QuantitaMisura of 1.5 then gives 36.
            int CFMisura = 1;
            if (quantitaimputata.IsNullOrZero() == false && articolorigo.IdArticolo.IsNullOrZero() == false)
            {
                if (articolorigo.CoefficienteCaricoScarico.IsNullOrZero() == false)
                    articolorigo.Quantita = (quantitaimputata * articolorigo.CoefficienteCaricoScarico).Value.Arrotonda((int)dgm.CifreDecimaliQuantita);
                else
                    articolorigo.Quantita = quantitaimputata.Value.Arrotonda((int)dgm.CifreDecimaliQuantita);

                if (articolorigo.QuantitaMisura != 0)
                {
                    articolorigo.Quantita = articolorigo.Quantita * articolorigo.QuantitaMisura;
                    articolorigo.Quantita = articolorigo.Quantita.Value.Arrotonda((int)dgm.CifreDecimaliQuantita);
                }
                using (var dbn = new LibreriaDBContext())
                {
                    // Raw SQL reads the TipoMisura of the line's unit. A "CORPO" unit overrides
                    // all the arithmetic above and sets Quantita to CFMisura, which is 1. A
                    // missing row or a null TipoMisura keeps the computed quantity.
                    string CmdString = "select TipoMisura from unitamisure where Id = @idum ";
                    using (DbCommand cmd = dbn.Database.GetDbConnection().CreateCommand())
                    {
                        cmd.CommandText = CmdString;
                        cmd.Parameters.Add(Varie.ImpostaParametro("@idum", articolorigo.IdUnitaMisura, DbType.Int32));
                        dbn.Database.OpenConnection();

                        using (DbDataReader Tabella = cmd.ExecuteReader())
                        {
                            if (Tabella.HasRows == true)
                            {
                                Tabella.Read();
                                string TipoMisura = string.Empty;
                                if (Tabella["TipoMisura"] != System.DBNull.Value)
                                    TipoMisura = (string)Tabella["TipoMisura"];
                                if (TipoMisura == "CORPO") articolorigo.Quantita = CFMisura;
                            }
                            Tabella.Close();
                        }
                    }
                }
            }
        }

        //
        public static void CalcoloPrezzoUnitario(Movimentimagazzinoarticoli movart, Articoli articolo, Documentimagazzino documentomagazzino, Dgmagazzino dgm)
        {
            // The entered price is divided by the line coefficient, or by 1 when the coefficient
            // is null or zero or the article has swPrezzoPezzi set. Example: an entered 120 with
            // coefficient 12 gives a net unit price of 10 when the price is not VAT-inclusive.
            decimal CFPezzi = 1;
            decimal Prezzo = 0;
            if (movart.CoefficienteCaricoScarico.IsNullOrZero() == false)
            {
                CFPezzi = (decimal)movart.CoefficienteCaricoScarico;
            }
            if (articolo != null && articolo.swPrezzoPezzi == true)
                CFPezzi = 1;

            movart.PrezzoUnitario = movart.PrezzoUnitarioImputato / CFPezzi;
            Prezzo = 0;
            if (movart.PrezzoUnitarioImputato.IsNullOrZero() == false)
            {
                Prezzo = (decimal)movart.PrezzoUnitarioImputato;
            }
            // When the document has swPrezzoIvato set or its type is "CO", the gross price is the
            // entered price over the divisor. The net price subtracts the tax from CalcoloImposta,
            // called with true and the net-price digits, before dividing. Otherwise the tax is
            // added to the entered price, or to 0 when it is null or zero, using the gross-price
            // digits.
            if ((documentomagazzino.swPrezzoIvato == true || documentomagazzino.TipoDocumento == "CO") && movart.PrezzoUnitarioImputato != null)
            {
                movart.PrezzoUnitarioIvato = (movart.PrezzoUnitarioImputato) / CFPezzi;
                movart.PrezzoUnitario = ((movart.PrezzoUnitarioImputato) - Varie.CalcoloImposta((decimal)movart.PrezzoUnitarioImputato, movart.CodiceIva, true,
                    (int)dgm.CifreDecimaliPrezzo)) / CFPezzi;
            }
            else
            {
                movart.PrezzoUnitarioIvato = (Prezzo + Varie.CalcoloImposta(Prezzo, movart.CodiceIva, false, (int)dgm.CifreDecimaliPrezzoIvato)) / CFPezzi;
            }
            // A net price that is null or zero is left unrounded.
            if (movart.PrezzoUnitario.IsNullOrZero() == false)
                movart.PrezzoUnitario = movart.PrezzoUnitario.Value.Arrotonda((int)dgm.CifreDecimaliPrezzo);
            // The gross price is rounded to bridator own digit count, separate from the net price
            // digits.
            movart.PrezzoUnitarioIvato = movart.PrezzoUnitarioIvato.Value.Arrotonda((int)dgm.CifreDecimaliPrezzoIvato);
        }

        //
        public static void CalcoloNettoPagare(Movimentimagazzino movimento)
        {
            // Split VAT is recalculated first because ImportoSplit is the last amount subtracted.
            // Net to pay starts from TotaleDocumento and subtracts the cash discount, withholding,
            // Enasarco, the two ENPAM contributions, the four collected amounts and the split VAT,
            // each through FunzioniNumeriche.SottraiValore.
            CalcoloImpostaSplit(movimento);
            movimento.NettoPagare = movimento.TotaleDocumento;
            movimento.NettoPagare = FunzioniNumeriche.SottraiValore(movimento.NettoPagare, movimento.ScontoCassa);
            movimento.NettoPagare = FunzioniNumeriche.SottraiValore(movimento.NettoPagare, movimento.RitenutaAcconto);
            movimento.NettoPagare = FunzioniNumeriche.SottraiValore(movimento.NettoPagare, movimento.Enasarco);
            movimento.NettoPagare = FunzioniNumeriche.SottraiValore(movimento.NettoPagare, movimento.ContributoENPAMMensile);
            movimento.NettoPagare = FunzioniNumeriche.SottraiValore(movimento.NettoPagare, movimento.ContributoENPAMConguaglio);
            movimento.NettoPagare = FunzioniNumeriche.SottraiValore(movimento.NettoPagare, movimento.ImportoIncasso01);
            movimento.NettoPagare = FunzioniNumeriche.SottraiValore(movimento.NettoPagare, movimento.ImportoIncasso02);
            movimento.NettoPagare = FunzioniNumeriche.SottraiValore(movimento.NettoPagare, movimento.ImportoIncasso03);
            movimento.NettoPagare = FunzioniNumeriche.SottraiValore(movimento.NettoPagare, movimento.ImportoIncasso04);
            movimento.NettoPagare = FunzioniNumeriche.SottraiValore(movimento.NettoPagare, movimento.ImportoSplit);
        }

        /// <summary>
        /// Resets ImportoSplit, then adds the tax of each VAT line whose code's DescrizioneStampa
        /// equals the split-payment text exactly. A code that ArchiviProvider.GetCodiciIva does not
        /// find adds nothing, and an empty VAT list leaves the total at 0.
        /// </summary>
        private static void CalcoloImpostaSplit(Movimentimagazzino movimento)
        {
            //calcolo della quota iva per split del documento
            movimento.ImportoSplit = 0;
            foreach (Movimentimagazzinoiva movimentoiva in movimento.ListaMovimentiIva)
            {
                Codiciiva CodIva = ArchiviProvider.GetCodiciIva(movimentoiva.CodiceIva);
                if (CodIva != null && CodIva.DescrizioneStampa == "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI")
                    movimento.ImportoSplit += movimentoiva.Imposta;
            }
        }

        //------
        public static bool CalcoloTotaliArticolo(Movimentimagazzino movimento, Movimentimagazzinoarticoli movimentoarticolo, Articoli articolo,
            Documentimagazzino documento, ObservableCollection<GiacenzeCalcolo> ListaGiacenze,
            CalcoloPrezzi CalcoloPrezzi,
            bool nuovo, bool swtotali, bool swCoefficiente, bool swMisura, bool swMovimento, bool swprovenienza,
            Dgmagazzino dgm)
        {
            // Returns false only when the under-cost check fails. In that case
            // CalcoloImportiArticolo has already computed the line amounts, but the line is not
            // updated, totals are not recalculated and ListaGiacenze is not cleared.
            CalcoloImportiArticolo(movimentoarticolo, articolo, documento.TipoRichiesta, dgm);

            //controllo prezzo sottocosto per magazzino
            bool swtro = true;
            // The check looks only at the first stock entry, and only when swMovimento is true.
            // Selling under cost is blocked unless the global swMagVenditaSottocosto setting is
            // true.
            if (swMovimento == true)
            {
                if (ListaGiacenze != null && ListaGiacenze.Count() != 0)
                {
                    if (ListaGiacenze[0].swSottocosto == true && Libreria.InfoGlobali.swMagVenditaSottocosto != true)
                        swtro = false;
                }
            }
            if (swtro == true)
            {
                AggiornaArticolo(false, movimentoarticolo, movimento, documento, swCoefficiente, swMisura, swprovenienza, dgm);
                CompletaArticolo(movimentoarticolo);

                if (swtotali) CalcoloTotaleDocumento(documento, movimento, true, dgm);

                // A promotional discount line is added only when both promotion quantities are
                // nonzero and no line already uses the next row number, so an existing following
                // line is never duplicated.
                if (CalcoloPrezzi != null && CalcoloPrezzi.QuantitaSconto != 0 && CalcoloPrezzi.QuantitaPromozione != 0
                    && movimento.ListaMovimentiArticoli.Where(x => x.Rigo == movimentoarticolo.Rigo + 1).Count() == 0)
                {
                    Movimentimagazzinoarticoli scontorigo = new();
                    movimentoarticolo.CopiaProprieta(scontorigo);
                    scontorigo.Id = 0;
                    scontorigo.Rigo = scontorigo.Rigo + 1;
                    scontorigo.TipoRigo = CalcoloPrezzi.TipoSconto;

                    // The free quantity is the entered quantity divided by the promotion quantity,
                    // times the discount quantity, truncated to a whole number. For example, 7
                    // units with promotion 3 and discount 1 give 2.333, so 2.
                    scontorigo.QuantitaImputata = ((scontorigo.QuantitaImputata / CalcoloPrezzi.QuantitaPromozione) * CalcoloPrezzi.QuantitaSconto);
                    scontorigo.QuantitaImputata = (decimal)Math.Truncate((double)scontorigo.QuantitaImputata.Value);
                    //Tolgo i dati dell'articolo
                    CalcoloPrezzi.QuantitaSconto = 0;
                    CalcoloPrezzi.QuantitaPromozione = 0;
                    movimento.ListaMovimentiArticoli.Add(scontorigo);

                    CalcoloQuantita(scontorigo.QuantitaImputata, scontorigo, dgm);
                    LibreriaMagazzino.DataAccess.Accise.ValoriAccise(movimento.DataDocumento, movimento.utifRegistro, scontorigo, articolo, documento, dgm);

                    // The recursive call runs with swtotali false, so document totals are
                    // recalculated once here after both lines are in. Its result replaces swtro,
                    // so an under-cost block on the discount line makes this call return false as
                    // well.
                    swtro = CalcoloTotaliArticolo(movimento, scontorigo, articolo, documento, ListaGiacenze, CalcoloPrezzi, true, false, swCoefficiente, swMisura,
                        swMovimento, swprovenienza, dgm);
                    if (swtotali) CalcoloTotaleDocumento(documento, movimento, true, dgm);
                }

                // With the stock list cleared, a later call with the same list skips the
                // under-cost check until the list is refilled; the recursive call has usually
                // emptied it already.
                if (ListaGiacenze != null)
                    ListaGiacenze.Clear();
            }
            return swtro;
        }
    }
}
