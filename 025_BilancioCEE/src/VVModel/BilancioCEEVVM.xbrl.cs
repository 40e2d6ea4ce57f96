/*
 * Builds the body of an XBRL instance as text lines: one per fact, plus an optional footnote link
 * and supplementary table content. corpoxbrl drives everything: it walks BilancioCorrente,
 * resolves each value or table to a taxonomy concept through the lookup lists, picks a context id
 * and hands the result to a small writer. Each fact writer builds one line and looks in RigheXbRL
 * for an earlier line with the same opening text. Only when none exists does it add its line there
 * and pass it to ScriviRigoSw. Output runs previous-year amounts, current amounts, footnotes, then
 * tables, so earlier lines win duplicate checks.
 */
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Data;
using Microsoft.EntityFrameworkCore;
using Libreria;
using Controlli;
using BilancioCEE.Model;
using Main;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Model;

namespace BilancioCEE.VVModel
{
    public partial class BilancioCEEVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Emits every section in a fixed order. A value row is tagged p_ when its concept's Tipo
        /// is anything but "E" and e_ when it is "E"; table concepts get e_ for PeriodType
        /// "duration" and p_ for any other period type. The _prec suffix marks previous-year
        /// amounts and _att current ones. Lookups that use First require a match and throw
        /// InvalidOperationException without one; those using FirstOrDefault skip the item instead.
        /// </summary>
        private void corpoxbrl()
        {
            string wid = string.Empty;
            //elabora tassonomia Stato patrimoniale e conto economico con valori anno precedente
            wid = "";
            // The previous-year pass runs first and still uses the concept mapping of the current
            // Esercizio, so last year's amount is tagged with this year's concept and differs from
            // the current fact only by context. A zero or missing ImportoPrecedente writes
            // nothing, and so does a value whose concept or current-year mapping is missing.
            foreach (var item in BilancioCorrente.ListaValori)
            {
                if (!FunzioniNumeriche.IsNullOrZero(item.ImportoPrecedente))
                {
                    var tasso = ListaTassonomia.FirstOrDefault(x => x.Id == item.IdTassonomia);
                    if (tasso != null)
                    {
                        var tassoesercizio = ListaTassonomieEsercizi.FirstOrDefault(x => x.IdTassonomia == tasso.Id && x.Anno == Esercizio);
                        if (tassoesercizio != null)
                        {
                            // For example, a value whose concept has Tipo "E" and
                            // ImportoPrecedente 1200 becomes a fact with context e_prec and amount
                            // 1200; any other Tipo gives p_prec.
                            if (tasso.Tipo != "E")
                                rigoxbrl(tassoesercizio, "p_prec", item.ImportoPrecedente, string.Empty);
                            else
                                rigoxbrl(tassoesercizio, "e_prec", item.ImportoPrecedente, string.Empty);
                        }
                    }
                }
            }

            //elabora tassonomia Stato patrimoniale e conto economico
            wid = "";
            // In the current-year pass, Annotazioni is passed along so rigoxbrl adds an id
            // attribute that the footnote locators below point to; only these facts ever carry
            // ids.
            foreach (var item in BilancioCorrente.ListaValori)
            {
                if (!FunzioniNumeriche.IsNullOrZero(item.Importo))
                {
                    var tasso = ListaTassonomia.FirstOrDefault(x => x.Id == item.IdTassonomia);
                    if (tasso != null)
                    {
                        // First, not FirstOrDefault: a concept with no mapping row for Esercizio
                        // throws InvalidOperationException here instead of being skipped as in the
                        // pass above.
                        var tassoesercizio = ListaTassonomieEsercizi.First(x => x.IdTassonomia == tasso.Id && x.Anno == Esercizio);
                        if (tasso.Tipo != "E")
                            rigoxbrl(tassoesercizio, "p_att", item.Importo, item.Annotazioni);
                        else
                            rigoxbrl(tassoesercizio, "e_att", item.Importo, item.Annotazioni);
                    }
                }
            }
            
            //elabora note
            if (BilancioCorrente.ListaValori.Where(x => !string.IsNullOrEmpty(x.Annotazioni)).Count() != 0)
            {
                // The footnoteLink opening and closing lines are written only when some value has
                // a note, so no empty link appears. Neither line goes into RigheXbRL, so they take
                // no part in duplicate checks.
                intenotexbrl();
                int i = 0;
                foreach (var item in BilancioCorrente.ListaValori)
                {
                    if (!string.IsNullOrEmpty(item.Annotazioni))
                    {
                        // The counter gives each footnote its label (id1, id2 and so on) in list
                        // order. It advances before notexblr runs, so a dropped duplicate leaves a
                        // gap: notes on the first three values with the second one dropped are
                        // labelled id1 and id3.
                        i = i + 1;
                        // Both lookups use First, so every value carrying a note must have a
                        // concept and a mapping row for Esercizio, or this throws.
                        var tasso = ListaTassonomia.First(x => x.Id == item.IdTassonomia);
                        var tassoesercizio = ListaTassonomieEsercizi.First(x => x.IdTassonomia == tasso.Id && x.Anno == Esercizio);
                        notexblr(tassoesercizio, item.Annotazioni, i);
                    }
                }
                finenotexbrl();
            }
            
            //elabora Prospetti e note di nota Integrativa
            wid = string.Empty;
            // The supplementary note tables follow. A table is skipped when its IdProspetto has no
            // entry in ElencoProspettoNI or no entry in the profile's list.
            foreach (var itemni in BilancioCorrente.ListaProspettiNI)
            {
                var itempr = ElencoProspettoNI.FirstOrDefault(x=> x.Id == itemni.IdProspetto);
                if (itempr != null)
                {
                    var profiloN = ProfiloNi.ListaProspetti.FirstOrDefault(x => x.IdProspetto == itempr.Id);
                    if (profiloN != null)
                    {
                        // Only tables the profile marks as required are exported. Each part below
                        // (intro, rows, comment, conformity) is further gated by bridator own flag on
                        // the exercise configuration.
                        if (profiloN.swRichiesto)
                        {
                            // The flags read below come from the entry nl selects in the table's
                            // exercise list; with no such entry nothing of the table is written.
                            var itempre = itempr.ListaProspettiEsercizio.FirstOrDefault(nl);
                            if (itempre != null)
                            {
                                if (itempre.swIntroduzione == true && !string.IsNullOrEmpty(itemni.Introduzione))
                                {
                                    // Takes the first NI exercise row of the table with no year
                                    // filter. The comment and conformity blocks below use the same
                                    // lookup, so all three texts share one concept and one
                                    // context.
                                    var taxnianno = ListaTassonomiaNIEsercizio.FirstOrDefault(x => x.IdProspetto == itempr.Id);
                                    if (taxnianno != null)
                                    {
                                        var taxIntro = ListaTassonomiaNI.First(x => x.Id == taxnianno.IdTassonomiaNi);
                                        // The context is e_att for a concept whose PeriodType is
                                        // "duration" and p_att for any other period type.
                                        wid = "p_att";
                                        if (taxIntro.PeriodType == "duration")
                                            wid = "e_att";
                                        rigonixbrl(taxIntro, wid, itemni.Introduzione);
                                    }
                                }
                                // Each row in itemni.ListaValori is read through reflection,
                                // Descrizione01 to Descrizione10 and then Valore01 to Valore16.
                                // The row type must therefore expose all of those properties; for
                                // a missing one GetProperty returns null and the GetValue call on
                                // it throws.
                                if (itempre.swMovimenti == true)
                                {
                                    foreach (var itemv in itemni.ListaValori)
                                    {
                                        int ordine = 1;
                                        bool swmultipla = false;
                                        int iddescri = 0;
                                        for (int i = 1; i < 11; i++)
                                        {
                                            // Null properties are skipped; an empty string passes
                                            // this test, but rigonidescrixbrl writes nothing for
                                            // it.
                                            if (itemv.GetType().GetProperty("Descrizione" + i.ToString("00")).GetValue(itemv, null) != null)
                                            {
                                                string testo = Convert.ToString(itemv.GetType().GetProperty("Descrizione" + i.ToString("00")).GetValue(itemv, null));
                                                // When the table has a grouping concept
                                                // (IdTassonomiaMultipli), the first non-empty text
                                                // of a row opens a wrapper element named after that
                                                // concept, at most once per row. swmultipla then
                                                // stays true for the rest of the row, and that
                                                // switches off the writers' duplicate check.
                                                if (!string.IsNullOrEmpty(testo) && !FunzioniNumeriche.IsNullOrZero(itempre.IdTassonomiaMultipli) && !swmultipla)
                                                {
                                                    var tassonimulti = ListaTassonomiaNI.FirstOrDefault(x => x.Id == itempre.IdTassonomiaMultipli);
                                                    if (tassonimulti != null)
                                                    {
                                                        string xb = "<itcc-ci:";
                                                        xb += tassonimulti.TassonomiaXblr.Trim();
                                                        xb += ">";
                                                        RigheXbRL.Add(xb);
                                                        ScriviRigoSw(xb);
                                                        swmultipla = true;
                                                    }
                                                }
                                                ordine = itemv.Ordine;
                                                if (swmultipla)
                                                    ordine = 1;
                                                var taxnianno = ListaTassonomiaNIEsercizio.FirstOrDefault(x => x.IdProspetto == itempr.Id);
                                                if (taxnianno != null)
                                                {
                                                    var tax = ListaTassonomiaNI.First(x => x.Id == taxnianno.IdTassonomiaNi);
                                                    wid = "p_att";
                                                    if (tax.PeriodType == "duration")
                                                        wid = "e_att";
                                                    // Every text of the table resolves to the same
                                                    // concept and context. Outside a wrapper only the
                                                    // first one written survives the duplicate check;
                                                    // inside a wrapper each one is written.
                                                    rigonidescrixbrl(tax, wid, testo, swmultipla);
                                                }
                                                else
                                                {
                                                    var taxnihp = ListaTassonomiaNIEsercizio.FirstOrDefault(x => x.IdProspetto == itempr.Id && x.Anno == Esercizio);
                                                    if (taxnihp == null)
                                                    {
                                                        var taxninapr = ListaTassonomiaNIEsercizio.FirstOrDefault(x => x.IdProspetto == itempr.Id && x.Anno == Esercizio - 1);
                                                        if (taxninapr != null)
                                                        {
                                                            var tax = ListaTassonomiaNI.First(x => x.Id == taxninapr.IdTassonomiaNi);
                                                            wid = "p_prec";
                                                            if (tax.PeriodType == "duration")
                                                                wid = "e_prec";
                                                            rigonidescrixbrl(tax, wid, testo, swmultipla);
                                                        }
                                                    }
                                                }
                                            }
                                        }
                                        iddescri = 0;
                                        if (!FunzioniNumeriche.IsNullOrZero(itempre.NumeroCampiStringa))
                                            iddescri = itempre.NumeroCampiStringa.Value;
                                        // Amounts go through the same steps as texts. A zero
                                        // amount neither opens the wrapper nor is written, since
                                        // rigonivalorexbrl ignores zero.
                                        for (int i = 1; i < 17; i++)
                                        {
                                            if (itemv.GetType().GetProperty("Valore" + i.ToString("00")).GetValue(itemv, null) != null)
                                            {
                                                decimal Valore = Convert.ToDecimal(itemv.GetType().GetProperty("Valore" + i.ToString("00")).GetValue(itemv, null));
                                                if (Valore != 0 && !FunzioniNumeriche.IsNullOrZero(itempre.IdTassonomiaMultipli) && !swmultipla)
                                                {
                                                    var tassonimulti = ListaTassonomiaNI.FirstOrDefault(x => x.Id == itempre.IdTassonomiaMultipli);
                                                    if (tassonimulti != null)
                                                    {
                                                        string xb = "<itcc-ci:";
                                                        xb += tassonimulti.TassonomiaXblr.Trim();
                                                        xb += ">";
                                                        RigheXbRL.Add(xb);
                                                        ScriviRigoSw(xb);
                                                        swmultipla = true;
                                                    }
                                                }
                                                ordine = itemv.Ordine;
                                                if (swmultipla)
                                                    ordine = 1;
                                                var taxnianno = ListaTassonomiaNIEsercizio.FirstOrDefault(x => x.IdProspetto == itempr.Id);
                                                if (taxnianno != null)
                                                {
                                                    var tax = ListaTassonomiaNI.First(x => x.Id == taxnianno.IdTassonomiaNi);
                                                    wid = "p_att";
                                                    if (tax.PeriodType == "duration")
                                                        wid = "e_att";
                                                    // All columns and rows of a table resolve to the
                                                    // same concept and context. Without a wrapper only
                                                    // the first non-zero amount of the whole table gets
                                                    // past the duplicate check; inside a wrapper each
                                                    // non-zero amount is written.
                                                    rigonivalorexbrl(tax, wid, Valore, swmultipla);
                                                }
                                                else
                                                {
                                                    var taxnihp = ListaTassonomiaNIEsercizio.FirstOrDefault(x => x.IdProspetto == itempr.Id && x.Anno == Esercizio);
                                                    if (taxnihp == null)
                                                    {
                                                        var taxninapr = ListaTassonomiaNIEsercizio.FirstOrDefault(x => x.IdProspetto == itempr.Id && x.Anno == Esercizio - 1);
                                                        if (taxninapr != null)
                                                        {
                                                            var tax = ListaTassonomiaNI.First(x => x.Id == taxninapr.IdTassonomiaNi);
                                                            wid = "p_prec";
                                                            if (tax.PeriodType == "duration")
                                                                wid = "e_prec";
                                                            rigonivalorexbrl(tax, wid, Valore, swmultipla);
                                                        }
                                                    }
                                                }
                                            }
                                        }
                                        // Closes the wrapper opened for this row and resets the
                                        // flag so the next row opens its own, which makes each
                                        // wrapped row one group element holding its texts and
                                        // amounts.
                                        if (swmultipla)
                                        {
                                            var tassonimulti = ListaTassonomiaNI.FirstOrDefault(x => x.Id == itempre.IdTassonomiaMultipli);
                                            string xb = "</itcc-ci:";
                                            xb += tassonimulti.TassonomiaXblr.Trim();
                                            xb += ">";
                                            RigheXbRL.Add(xb);
                                            ScriviRigoSw(xb);
                                            swmultipla = false;
                                        }
                                    }
                                }
                                // Comment and conformity reuse the introduction's concept and
                                // context. rigonixbrl therefore writes only the first of the three
                                // texts, and drops any text once a line for that concept and
                                // context has already been written.
                                if (itempre.swCommento == true && !string.IsNullOrEmpty(itemni.Commento))
                                {
                                    var taxnianno = ListaTassonomiaNIEsercizio.FirstOrDefault(x => x.IdProspetto == itempr.Id);
                                    if (taxnianno != null)
                                    {
                                        var taxIntro = ListaTassonomiaNI.First(x => x.Id == taxnianno.IdTassonomiaNi);
                                        wid = "p_att";
                                        if (taxIntro.PeriodType == "duration")
                                            wid = "e_att";
                                        rigonixbrl(taxIntro, wid, itemni.Commento);
                                    }
                                }
                                if (itempre.swConformita == true && !string.IsNullOrEmpty(itemni.Conformita))
                                {
                                    var taxnianno = ListaTassonomiaNIEsercizio.FirstOrDefault(x => x.IdProspetto == itempr.Id);
                                    if (taxnianno != null)
                                    {
                                        var taxIntro = ListaTassonomiaNI.First(x => x.Id == taxnianno.IdTassonomiaNi);
                                        wid = "p_att";
                                        if (taxIntro.PeriodType == "duration")
                                            wid = "e_att";
                                        rigonixbrl(taxIntro, wid, itemni.Conformita);
                                    }
                                }
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Writes one numeric fact with decimals 0 and unitRef "shares" when TipoNumerico is
        /// "shares", "eur" otherwise. Nothing is written for a zero amount or for a concept without
        /// an element name. The duplicate test compares the opening tag, so a match means the same
        /// concept, context and unit already have a fact, whatever its amount. swmultiplo true
        /// turns the test off.
        /// </summary>
        private void rigonivalorexbrl(Tassonomiani tassoni, string anno, decimal importo, bool swmultiplo)
        {
            string xbrl;
            xbrl = string.Empty;
            if (!string.IsNullOrEmpty(tassoni.TassonomiaXblr) && importo != 0)
            {
                bool swdoppio = false;
                string tipo = "eur";
                if (tassoni.TipoNumerico == "shares")
                    tipo = "shares";
                string doppio = "  <itcc-ci:" + tassoni.TassonomiaXblr.Trim();
                doppio = doppio + " contextRef=" + Quote + anno + Quote + " unitRef=\"" + tipo + "\" decimals=\"0\">";
                foreach (var item in RigheXbRL)
                {
                    if (item.Contains(doppio) && !swmultiplo)
                        swdoppio = true;
                }
                if (!swdoppio)
                {
                    xbrl = "  <itcc-ci:" + tassoni.TassonomiaXblr.Trim();
                    xbrl = xbrl + " contextRef=" + Quote + anno + Quote + " unitRef=\"" + tipo + "\" decimals=\"0\">";
                    // For example, concept Abc, context e_att, unit eur and amount 1500 yield an
                    // Abc element carrying those attributes with 1500 as its text, indented by two
                    // spaces like every fact line.
                    xbrl = xbrl + importo.ToString().Trim() + "</itcc-ci:" + tassoni.TassonomiaXblr.Trim() + ">";
                    RigheXbRL.Add(xbrl);
                    ScriviRigoSw(xbrl);
                }
            }
        }

        /// <summary>
        /// Text counterpart of rigonivalorexbrl: there are no unit or decimals attributes, and an
        /// empty description writes nothing. Its duplicate opening also matches text facts of the
        /// same concept and context written by rigonixbrl.
        /// </summary>
        private void rigonidescrixbrl(Tassonomiani tassoni, string anno, string descrizione, bool swmultipla)
        {
            string xbrl;
            xbrl = string.Empty;
            if (!string.IsNullOrEmpty(tassoni.TassonomiaXblr) && !string.IsNullOrEmpty(descrizione))
            {
                bool swdoppio = false;
                string doppio = "  <itcc-ci:" + tassoni.TassonomiaXblr.Trim() + " contextRef=" + Quote + anno + Quote + ">";
                foreach (var item in RigheXbRL)
                {
                    if (item.Contains(doppio) && !swmultipla)
                        swdoppio = true;
                }
                if (!swdoppio)
                {
                    xbrl = "  <itcc-ci:" + tassoni.TassonomiaXblr.Trim();
                    xbrl = xbrl + " contextRef=" + Quote + anno + Quote + ">";
                    xbrl = xbrl + descrizione.Trim() + "</itcc-ci:" + tassoni.TassonomiaXblr.Trim() + ">";
                    RigheXbRL.Add(xbrl);
                    ScriviRigoSw(xbrl);
                }
            }
        }

        /// <summary>
        /// Writes a balance-sheet fact in euro with decimals 0. The .Value below needs a non-null
        /// importo; callers pass one only when FunzioniNumeriche.IsNullOrZero returns false. A
        /// non-empty note adds the id "id_" + concept name + Esercizio as four digits, the same
        /// text notexblr puts in its locator href. For example, concept Abc in Esercizio 123 gives
        /// id_Abc0123.
        /// </summary>
        private void rigoxbrl(Tassonomiabilanciesercizi tassoesercizio, string anno, int? importo, string note)
        {
            string xbrl;
            xbrl = string.Empty;
            if (!string.IsNullOrEmpty(tassoesercizio.TassonomiaXblr))
            {
                bool swdoppio = false;
                var tiporigo = ListaTassonomiaNI.FirstOrDefault(x => x.Id == tassoesercizio.IdTassonomia);
                xbrl = "  <itcc-ci:" + tassoesercizio.TassonomiaXblr.Trim();
                if (!string.IsNullOrEmpty(note))
                    xbrl = xbrl + " id=" + Quote + "id_" + tassoesercizio.TassonomiaXblr.Trim() + Esercizio.ToString("0000") + Quote;
                xbrl = xbrl + " contextRef=" + Quote + anno + Quote + " unitRef=" + Quote + "eur" + Quote + " decimals=" + Quote + "0" + Quote + ">";
                // The duplicate test uses the whole opening tag, id included, so a fact with a
                // note and one without for the same concept and context don't match each other.
                // The previous-year pass never passes a note, so its lines never carry an id.
                foreach (var item in RigheXbRL)
                {
                    if (item.Contains(xbrl))
                        swdoppio = true;
                }
                if (!swdoppio)
                {
                    // Sign rule: for a concept whose Balance reads CREDIT in any letter case, a
                    // non-zero Peso multiplies the amount, so with Peso -1 an amount of 1500 is
                    // written as -1500. Any other Balance, or a zero or null Peso, leaves the
                    // amount as stored. The weighting happens after the duplicate check, which
                    // never compares amounts.
                    if (tassoesercizio.Balance.ToUpper() == "CREDIT" && !FunzioniNumeriche.IsNullOrZero(tassoesercizio.Peso))
                        importo = importo * tassoesercizio.Peso;
                    xbrl = xbrl + importo.Value.ToString().Trim() + "</itcc-ci:" + tassoesercizio.TassonomiaXblr.Trim() + ">";
                    RigheXbRL.Add(xbrl);
                    ScriviRigoSw(xbrl);
                }
            }
        }

        /// <summary>
        /// Opens the extended footnote link, which notexblr calls fill and finenotexbrl closes. The
        /// line is written straight out and not added to RigheXbRL.
        /// </summary>
        private void intenotexbrl()
        {
            string xbrl = "";
            xbrl = "  <link:footnoteLink xlink:type=" + Quote + "extended" + Quote + " xlink:role=" + Quote + "http://www.xbrl.org/2003/role/link" + Quote + ">";
            ScriviRigoSw(xbrl);
        }

        /// <summary>
        /// Writes one footnote as three lines. First comes a locator pointing at the fact id that
        /// rigoxbrl built from the same concept and Esercizio, then the note text labelled "id"
        /// plus rigo, then an arc from the locator to that text. Only the locator goes into
        /// RigheXbRL. When it is already there, as for a second note on a value with the same
        /// concept, all three lines are skipped.
        /// </summary>
        private void notexblr(Tassonomiabilanciesercizi tassoesercizio, string nota, int rigo)
        {
            string xbrl;
            xbrl = string.Empty;
            xbrl = " ";
            bool swdoppio = false;
            // This text is kept identical to the locator built below, minus bridator closing quote, so
            // that Contains finds an earlier one.
            string contfind = "    <link:loc xlink:type=" + Quote + "locator" + Quote + " xlink:href=" + Quote + "#id_" + tassoesercizio.TassonomiaXblr.Trim() + Esercizio.ToString("0000") + Quote + " xlink:label=" + Quote + tassoesercizio.TassonomiaXblr.Trim() + "_loc";       
            foreach (var item in RigheXbRL)
            {
                if (item.Contains(contfind))
                    swdoppio = true;
            }
            if (!swdoppio)
            {
                xbrl = "    <link:loc xlink:type=" + Quote + "locator" + Quote + " xlink:href=" + Quote + "#id_" + tassoesercizio.TassonomiaXblr.Trim() + Esercizio.ToString("0000") + Quote + " xlink:label=" + Quote + tassoesercizio.TassonomiaXblr.Trim() + "_loc";
                xbrl = xbrl + Quote + "/>";
                RigheXbRL.Add(xbrl);
                ScriviRigoSw(xbrl);
                xbrl = "    <link:footnote xlink:type=" + Quote + "resource" + Quote + " xlink:label=" + Quote + "id" + rigo.ToString().Trim() + Quote + " xlink:role=" + Quote + "http://www.xbrl.org/2003/role/footnote" + Quote;
                xbrl = xbrl + " xml:lang=" + Quote + "it" + Quote + ">" + nota.Trim() + "</link:footnote>";
                ScriviRigoSw(xbrl);
                // The arc joins the locator label and the footnote label written just above, which
                // is what ties the note text to its fact.
                xbrl = "    <link:footnoteArc xlink:type=" + Quote + "arc" + Quote + " xlink:arcrole=" + Quote + "http://www.xbrl.org/2003/arcrole/fact-footnote" + Quote;
                xbrl = xbrl + " xlink:from=" + Quote + tassoesercizio.TassonomiaXblr.Trim() + "_loc" + Quote + " xlink:to=" + Quote + "id" + rigo.ToString().Trim() + Quote + " order=" + Quote + "1" + Quote + "/>";
                ScriviRigoSw(xbrl);
            }
        }

        /// <summary>
        /// Closes the link that intenotexbrl opened; the two must stay paired around the notexblr
        /// calls.
        /// </summary>
        private void finenotexbrl()
        {
            string xbrl = "</link:footnoteLink>";
            ScriviRigoSw(xbrl);
        }

        /// <summary>
        /// Writes one text fact for an introduction, comment or conformity text after escaping XML
        /// special characters. The duplicate test on the opening tag has no swmultipla override, so
        /// a concept and context that already hold a text line get no second one.
        /// </summary>
        private void rigonixbrl(Tassonomiani tassoni, string anno, string note)
        {
            string xbrl;
            string testo;
            xbrl = string.Empty;
            if (!string.IsNullOrEmpty(tassoni.TassonomiaXblr) && !string.IsNullOrEmpty(note))
            {
                bool swdoppio = false;
                string doppio = "  <itcc-ci:" + tassoni.TassonomiaXblr.Trim() + " contextRef=" + Quote + anno + Quote + ">";
                foreach (var item in RigheXbRL)
                {
                    if (item.Contains(doppio))
                        swdoppio = true;
                }
                if (!swdoppio)
                {
                    testo = SostituzioneCaratteti(note);
                    xbrl = "  <itcc-ci:" + tassoni.TassonomiaXblr.Trim();
                    xbrl = xbrl + " contextRef=" + Quote + anno + Quote + ">";
                    xbrl = xbrl + testo.Trim() + "</itcc-ci:" + tassoni.TassonomiaXblr.Trim() + ">";
                    RigheXbRL.Add(xbrl);
                    ScriviRigoSw(xbrl);
                }
            }
        }

        /// <summary>
        /// Escapes the five predefined XML characters. &amp; must be replaced first, because done
        /// later it would turn the &amp;lt; produced for &lt; into &amp;amp;lt;. For example,
        /// a&lt;b &amp; c becomes a&amp;lt;b &amp;amp; c.
        /// </summary>
        private string SostituzioneCaratteti(string note)
        {
            string nota = note;
            nota = SostituzioneCaratteti("&", "&amp;", nota);
            nota = SostituzioneCaratteti("<", "&lt;", nota);
            nota = SostituzioneCaratteti(">", "&gt;", nota);
            nota = SostituzioneCaratteti("\'", "&apos;", nota);
            nota = SostituzioneCaratteti("\"", "&quot;", nota);
            return nota;
        }

        /// <summary>
        /// Replaces every occurrence of caratterespeciale with valore. The IndexOf test only skips
        /// Replace when the character is absent, so the text returned is the same either way.
        /// </summary>
        private string SostituzioneCaratteti(string caratterespeciale, string valore, string nota)
        {
            string note;
            note = nota;
            int posnota = nota.IndexOf(caratterespeciale);
            if (posnota >= 0)
                note = nota.Replace(caratterespeciale, valore);
            return note;
        }

        private void ValidazioneXbrl(string fileTelematico)
        {
        }

        internal object InvokeUrl<T>(string url, object parametri = null)
        {
            return null;
        }

        /// <summary>
        /// Passes a fixed web address to Libreria.Varie.ProcessStart.
        /// </summary>
        public void Infocamere()
        {
            Libreria.Varie.ProcessStart("http://tebeni.infocamere.it/teniWeb/jsp/index.jsp");
        }
    }
}
