/*
 * Fills a warehouse movement line before it is shown or saved. CompletaArticolo copies display
 * values (unit code, deposit code, sub-account description, article code and description) from the
 * records its ids point to. CalcoloImportiArticolo works out the line's taxable amount, tax, total
 * and tax-inclusive unit price from the unit price, discounts, quantity and row type. Both methods
 * change the line object in place and return nothing. The calculation reads the general settings
 * object for its rounding digits and excise option, and the parent document for gross pricing.
 */
using Libreria;
using Libreria.DataContext;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Linq;

namespace LibreriaMagazzino
{
    public static partial class MovimentiMagazzino
    {
        /// <summary>
        /// Metodo di completamento articolo
        /// </summary>
        /// <param name="movimento">Riga da completare</param>
        public static void CompletaArticolo(Movimentimagazzinoarticoli movimento)
        {
            // Each code or description is filled only when bridator id is set and the record exists.
            // Otherwise the current value is kept.
            if (!FunzioniNumeriche.IsNullOrZero(movimento.IdUnitaMisura))
            {
                // Each lookup opens its own context, which is disposed as soon as its one query
                // has run.
                using (LibreriaDBContext ctx = new LibreriaDBContext())
                {
                    Libreria.Model.unitamisure um = ctx.unitamisure.Where(dati => dati.Id == movimento.IdUnitaMisura).FirstOrDefault();
                    if (um != null)
                        movimento.CodiceUM = um.Codice;
                }
            }
            if (!FunzioniNumeriche.IsNullOrZero(movimento.IdDeposito))
            {
                using (LibreriaDBContext ctx = new LibreriaDBContext())
                {
                    Libreria.Model.deposito dep = ctx.deposito.Where(dati => dati.Id == movimento.IdDeposito).FirstOrDefault();
                    if (dep != null)
                        movimento.CodiceDeposito = dep.Codice;
                }
            }
            if (!FunzioniNumeriche.IsNullOrZero(movimento.IdSottoconto))
            {
                using (LibreriaDBContext ctx = new LibreriaDBContext())
                {
                    Libreria.Model.schedecontabili sot = ctx.schedecontabili.Where(dati => dati.Id == movimento.IdSottoconto).FirstOrDefault();
                    if (sot != null)
                    {
                        movimento.DescrizioneSottoconto = sot.Descrizione;

                    }
                }
            }
            if (!FunzioniNumeriche.IsNullOrZero(movimento.IdArticolo))
            {
                // The article description is trimmed before it is copied, and so are the article
                // code and producer below.
                Articoli art = ArchiviProvider.GetArticolo(movimento.IdArticolo.Value);
                movimento.DescrizioneMovimento = art.Descrizione.Trim();
                // A producer id that is set gives a code such as "ABC" + " " + "XYZ" = "ABC XYZ";
                // otherwise only the trimmed article code is used.
                if (!FunzioniNumeriche.IsNullOrZero(art.IdProduttore))
                    movimento.CodiceArticolo = art.Codice.Trim() + " " + art.Produttore.Trim();
                else
                    movimento.CodiceArticolo = art.Codice.Trim();
            }
            else
            {
                // With no article, the code is cleared and the movement description falls back to
                // the line's own free text.
                movimento.CodiceArticolo = string.Empty;
                movimento.DescrizioneMovimento = movimento.DescrizioneRigo;
            }
        }
        /// <summary>
        /// Fills the amounts of one line from bridator unit price. Lines of type "C" are left untouched,
        /// and so are lines with no price or a zero price, apart from their four totals, which are
        /// cleared to null.
        /// </summary>
        public static void CalcoloImportiArticolo(Movimentimagazzinoarticoli articolorigo, Articoli articolo, string tiporichiesta, Dgmagazzino dgm)
        {
            // These hold the percent divisor and the coefficient value that means no adjustment.
            int cento = 100;
            int uno = 1;
            if (articolorigo.TipoRigo != "C")
            {
                // First throws if the line's parent document is not in the list, so the line must
                // belong to an existing document.
                Documentimagazzino docmag = ArchiviProvider.GetDocumentiMagazzino().First(x => x.Id == articolorigo.IdDocumentoMagazzino);
                if (articolorigo.PrezzoUnitario == null || articolorigo.PrezzoUnitario == 0)
                {
                    articolorigo.TotaleImponibile = null;
                    articolorigo.TotaleImposta = null;
                    articolorigo.Totale = null;
                    articolorigo.PrezzoUnitarioIvato = null;
                }
                else
                {


                    if (dgm.swScontoAccise == true || articolorigo.utifValoreUnitarioAccise.IsNullOrZero())
                        articolorigo.TotaleImponibile = articolorigo.PrezzoUnitario;
                    else
                        articolorigo.TotaleImponibile = (articolorigo.PrezzoUnitario - articolorigo.utifValoreUnitarioAccise).Value.Arrotonda((int)dgm.CifreDecimaliPrezzo.Value);
                    articolorigo.TotaleImponibile = articolorigo.PrezzoUnitario;

                    // For "E" lines the imputed quantity replaces the quantity before any total is
                    // computed from it.
                    if (articolorigo.TipoRigo == "E")
                        articolorigo.Quantita = articolorigo.QuantitaImputata;
                    if (articolorigo.TipoRigo == "V")
                    {
                        // A "V" line carries tax only: the tax is taken on the bare unit price
                        // with no quantity, and its deposit and quantities are cleared.
                        articolorigo.TotaleImponibile = null;
                        articolorigo.TotaleImposta = Varie.CalcoloImposta(articolorigo.PrezzoUnitario.Value, articolorigo.CodiceIva, false);
                        articolorigo.Totale = articolorigo.TotaleImposta;
                        articolorigo.IdDeposito = null;
                        articolorigo.Quantita = null;
                        articolorigo.QuantitaImputata = null;

                    }
                    else
                    {
                        // Discounts chain: the amount discount comes first, then each percentage
                        // applies to what is left. Example with two price digits: 100 - 10 = 90,
                        // then 10% gives 90 - 9 = 81, then 5% gives 81 - 4.05 = 76.95.
                        if (articolorigo.ScontoImporto != null)
                            articolorigo.TotaleImponibile = articolorigo.PrezzoUnitario - articolorigo.ScontoImporto;
                        if (articolorigo.Sconto01 != null)
                            articolorigo.TotaleImponibile = articolorigo.TotaleImponibile - (articolorigo.TotaleImponibile * articolorigo.Sconto01 / cento).ToDecimal().Arrotonda((int)dgm.CifreDecimaliPrezzo.Value);
                        if (articolorigo.Sconto02 != null)
                            articolorigo.TotaleImponibile = articolorigo.TotaleImponibile - (articolorigo.TotaleImponibile * articolorigo.Sconto02 / cento).ToDecimal().Arrotonda((int)dgm.CifreDecimaliPrezzo.Value);
                        if (articolorigo.Sconto03 != null)
                            articolorigo.TotaleImponibile = articolorigo.TotaleImponibile - (articolorigo.TotaleImponibile * articolorigo.Sconto03 / cento).ToDecimal().Arrotonda((int)dgm.CifreDecimaliPrezzo.Value);
                        if (dgm.swScontoAccise != true && !articolorigo.utifValoreUnitarioAccise.IsNullOrZero())
                            articolorigo.TotaleImponibile = (articolorigo.PrezzoUnitario + articolorigo.utifValoreUnitarioAccise).Value.Arrotonda((int)dgm.CifreDecimaliPrezzo.Value);
                        // The discounted unit price is kept here before quantity is applied, so
                        // the tax-inclusive unit price below stays per unit.
                        decimal? PrezzoUnitarioOriginale = articolorigo.TotaleImponibile;

                        articolorigo.TotaleImponibile = articolorigo.TotaleImponibile * articolorigo.Quantita;

                        // The sales coefficient applies only to untyped lines, on requests of type
                        // "C", when the line uses the article's own unit and the coefficient is
                        // set and not 1. Example: 230.85 × 1.2 = 277.02.
                        if (string.IsNullOrEmpty(articolorigo.TipoRigo) && !articolo.CoefficienteVendita.IsNullOrZero() && articolo.CoefficienteVendita != uno && tiporichiesta == "C")
                            if (articolorigo.IdUnitaMisura == articolo.IdUnitaMisura)
                                articolorigo.TotaleImponibile = (articolorigo.TotaleImponibile * articolo.CoefficienteVendita).ToDecimal().Arrotonda(2);
                        articolorigo.TotaleImponibile = articolorigo.TotaleImponibile.ToDecimal().Arrotonda(2);
                        // Here the tax is added on top of the net amount, so Totale is imponibile
                        // plus tax.
                        articolorigo.TotaleImposta = Varie.CalcoloImposta(articolorigo.TotaleImponibile.Value, articolorigo.CodiceIva, false);
                        articolorigo.Totale = articolorigo.TotaleImponibile + articolorigo.TotaleImposta;

                        // On gross-priced documents or "CO" documents with an imputed price, the
                        // totals are rebuilt from that imputed price instead. The same discount
                        // chain is applied, but always rounded to 2 digits.
                        if ((docmag.swPrezzoIvato == true || docmag.TipoDocumento == "CO") && articolorigo.PrezzoUnitarioImputato != null)
                        {
                            decimal prunioriginale = articolorigo.PrezzoUnitarioImputato.ToDecimal();
                            //Totale = PrezzoUnitarioImputato -(ScontoImporto+sconti)*Quantita
                            if (!articolorigo.ScontoImporto.IsNullOrZero())
                                prunioriginale -= articolorigo.ScontoImporto.ToDecimal();
                            if (articolorigo.Sconto01 != null)
                                prunioriginale -= (prunioriginale * articolorigo.Sconto01 / cento).ToDecimal().Arrotonda(2);
                            if (articolorigo.Sconto02 != null)
                                prunioriginale -= (prunioriginale * articolorigo.Sconto02 / cento).ToDecimal().Arrotonda(2);
                            if (articolorigo.Sconto03 != null)
                                prunioriginale -= (prunioriginale * articolorigo.Sconto03 / cento).ToDecimal().Arrotonda(2);
                            articolorigo.Totale = (prunioriginale * articolorigo.Quantita).ToDecimal().Arrotonda(2);
                            // Totale already includes tax here, so the call gets flag true and the
                            // taxable part is found by subtraction. Example: a total of 122 with
                            // 22% tax gives 22 tax and 100 taxable.
                            articolorigo.TotaleImposta = Varie.CalcoloImposta(articolorigo.Totale.Value, articolorigo.CodiceIva, true);
                            articolorigo.TotaleImponibile = articolorigo.Totale - articolorigo.TotaleImposta;
                        }

                        // "M" lines keep their computed prices but carry no amounts.
                        if (articolorigo.TipoRigo == "M")
                        {
                            articolorigo.TotaleImponibile = 0;
                            articolorigo.TotaleImposta = 0;
                            articolorigo.Totale = 0;
                        }
                        // "O" lines keep only the tax: taxable is zeroed and the total equals the
                        // tax, including tax computed by the gross branch above.
                        if (articolorigo.TipoRigo == "O")
                        {
                            articolorigo.TotaleImponibile = 0;
                            articolorigo.Totale = articolorigo.TotaleImposta;
                        }
                        // The per-unit tax is rounded to CifreDecimaliPrezzoIvato digits. On gross
                        // or "CO" documents with an imputed price, that imputed price is used
                        // unchanged instead.
                        articolorigo.PrezzoUnitarioIvato = PrezzoUnitarioOriginale + Varie.CalcoloImposta(PrezzoUnitarioOriginale.Value, articolorigo.CodiceIva, false, (int)dgm.CifreDecimaliPrezzoIvato.Value);
                        if ((docmag.swPrezzoIvato == true || docmag.TipoDocumento == "CO") && articolorigo.PrezzoUnitarioImputato != null)
                            articolorigo.PrezzoUnitarioIvato = articolorigo.PrezzoUnitarioImputato;
                    }
                }
            }
        }
    }
}
