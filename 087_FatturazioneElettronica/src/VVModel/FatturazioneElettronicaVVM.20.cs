/*
 * Rechecks which registry entry in ListaClifor each stored record in ListaTabellaFE belongs to,
 * and rewrites the record's link when the invoice points elsewhere. For each record, the XML path
 * and JSON text go through DeserializeFE. Provenienza then chooses which side of the invoice
 * header to read, and FormatoXml with VersioneXml choose which deserialized object holds it. The
 * lookup result lands in the shared CliforFE, and a display name lands in CliforImport. Both are
 * read by the reconcile step at the end of each pass, which persists changes through
 * provider.AggiornaTabellaFE. The caller sees one final message once every record has been
 * handled.
 */
using System;
using System.Linq;
using System.Windows;
using FatturazioneElettronica.Model;
using Libreria;


namespace FatturazioneElettronica.VVModel;

public partial class FatturazioneElettronicaVVM : ZENRELORModel
{
    #region InserimentoAutomatico

    /// <summary>
    /// Walks every stored e-invoice and reloads bridator XML and JSON. It identifies the counterparty by
    /// VAT number, then by tax code, and reconciles the stored IdAnagrafica and RagionprineVane with
    /// what it finds. A different match overwrites the stored link after a message. No match
    /// prompts the user through RicercaCliforImport, and the result is saved.
    /// </summary>
    internal void CtrAnagrafica()
    {
        // The flag is raised before any record is processed and this method never lowers it. It is
        // therefore still true when the method returns, and any code that reads it sees it set for
        // the whole run, including while RicercaCliforImport is running.
        swInserimentoClifor = true;
        // Records are handled strictly one after another, and each can stop on a modal MessageBox,
        // so the loop waits for the user between records. Only properties of each record are
        // changed, never the list itself, so updating inside the foreach does not alter the
        // collection being enumerated.
        foreach (var tabellaFe in ListaTabellaFE)
        {
            // Builds the XML path from the working directory and the trimmed file name. For
            // example, NomeFile "FT001  " in directory D gives "D\FT001.xml". Without Trim,
            // leading or trailing spaces would end up inside the file name.
            var nomeFile = FormazioneDirectory() + "\\" + tabellaFe.NomeFile.Trim() + ".xml";
            // The JSON text is fetched by the record's Id and handed to DeserializeFE together
            // with the XML path, the stored Versione and the TipoDocumento.
            var stringa = provider.LeggiJson(tabellaFe.Id);
            // FormatoXml, VersioneXml and the FeXXImport and FesXXImport objects are read right
            // after this call. It must therefore run before the switches so that they describe the
            // current record rather than the previous one.
            DeserializeFE(nomeFile, stringa, tabellaFe.Versione, tabellaFe.TipoDocumento);
            // Clearing CliforFE per record keeps one record's match from leaking into the next.
            // Without it, a record whose lookups find nothing, or whose format or version is
            // unlisted, would keep the previous counterparty and could be relinked to it in the
            // reconcile step.
            CliforFE = null;
            // Provenienza decides whose identity is checked: "A" reads CedentePrestatore, while
            // "M", "H" and "P" share one branch that reads CessionarioCommittente. Any other value
            // falls to default, which leaves CliforFE null and sends the record to the not-found
            // branch.
            switch (tabellaFe.Provenienza)
            {
                // The "A" branch checks the CedentePrestatore section of the header against the
                // registry.
                case "A":
                    // FormatoXml picks the layout. In "ORD", identifiers sit under DatiAnagrafici
                    // and the name parts under Anagrafica.Items. In "SEM", IdFiscaleIVA,
                    // CodiceFiscale and Items are direct properties of CedentePrestatore. Any
                    // other format string matches no case and leaves CliforFE null.
                    switch (FormatoXml)
                    {
                        // The "ORD" layout lists four versions, and every one follows the same
                        // order: VAT lookup, tax code fallback, then the display name.
                        case "ORD":
                            // Each version has bridator own deserialized class, so the same three steps
                            // are repeated per version. An unlisted version string matches no case
                            // and leaves CliforFE null.
                            switch (VersioneXml)
                            {
                                // "v1.2" reads from Fe12Import.
                                case "v1.2":
                                    // The VAT lookup runs only when IdFiscaleIVA is present. It
                                    // compares IdCodice with PartitaIva by exact string equality
                                    // and does not compare IdPaese. FirstOrDefault returns the
                                    // first entry in ListaClifor order, so among duplicates the
                                    // earliest wins. For example, IdCodice "01234567890" matches
                                    // PartitaIva "01234567890" but not "01234567890 " with a
                                    // trailing space.
                                    if (Fe12Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici
                                            .IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fe12Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .DatiAnagrafici
                                                     .IdFiscaleIVA
                                                     .IdCodice);
                                    // The tax code fallback runs only when the VAT step found
                                    // nothing. The IsNullOrEmpty guard stops an absent code from
                                    // matching: without it, a null or "" CodiceFiscale in the
                                    // invoice would equal the first registry entry whose
                                    // CodiceFiscale is also null or "".
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(Fe12Import.FatturaElettronicaHeader
                                            .CedentePrestatore
                                            .DatiAnagrafici
                                            .CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fe12Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .DatiAnagrafici.CodiceFiscale);
                                    // CliforImport is the name shown in the not-found message. A
                                    // single item is used as is; otherwise the first two are
                                    // joined with one space, so ["NAME","SURNAME"] gives "NAME
                                    // SURNAME". Any items past the second are ignored, and the
                                    // else branch expects at least two items. It is built even
                                    // when a match was already found.
                                    if (Fe12Import.FatturaElettronicaHeader.CedentePrestatore
                                            .DatiAnagrafici.Anagrafica.Items.Count() == 1)
                                        CliforImport = Fe12Import.FatturaElettronicaHeader.CedentePrestatore
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0];
                                    else
                                        CliforImport = Fe12Import.FatturaElettronicaHeader.CedentePrestatore
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0] + " " +
                                                       Fe12Import.FatturaElettronicaHeader.CedentePrestatore
                                                           .DatiAnagrafici
                                                           .Anagrafica.Items[1];
                                    // This break leaves only the version switch; the enclosing
                                    // "ORD" case ends with its own break further down.
                                    break;
                                // "v1.2.1" repeats the v1.2 steps on Fe121Import.
                                case "v1.2.1":
                                    // Only a present IdFiscaleIVA triggers the PartitaIva
                                    // comparison. When it is null, CliforFE stays null and the tax
                                    // code step decides alone.
                                    if (Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici
                                            .IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fe121Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .DatiAnagrafici
                                                     .IdFiscaleIVA
                                                     .IdCodice);
                                    // The fallback by CodiceFiscale is skipped when the VAT step
                                    // already set CliforFE, so a VAT match always takes priority
                                    // over a tax code match.
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(Fe121Import.FatturaElettronicaHeader
                                            .CedentePrestatore
                                            .DatiAnagrafici
                                            .CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fe121Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .DatiAnagrafici.CodiceFiscale);
                                    // Builds the display name: one item alone, or the first two
                                    // separated by a space.
                                    if (Fe121Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici
                                            .Anagrafica.Items.Count() == 1)
                                        CliforImport = Fe121Import.FatturaElettronicaHeader.CedentePrestatore
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0];
                                    else
                                        CliforImport = Fe121Import.FatturaElettronicaHeader.CedentePrestatore
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0] + " " +
                                                       Fe121Import.FatturaElettronicaHeader.CedentePrestatore
                                                           .DatiAnagrafici
                                                           .Anagrafica.Items[1];
                                    break;
                                // "v1.2.2" uses Fe122Import with the same order of lookups.
                                case "v1.2.2":
                                    // If the VAT code matches nothing, CliforFE is left null and
                                    // the next statement may still fill it.
                                    if (Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici
                                            .IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fe122Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .DatiAnagrafici
                                                     .IdFiscaleIVA
                                                     .IdCodice);
                                    // The tax code comparison is exact, so differing letter case
                                    // or spaces produce no match and lead to the not-found branch.
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(Fe122Import.FatturaElettronicaHeader
                                            .CedentePrestatore
                                            .DatiAnagrafici
                                            .CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fe122Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .DatiAnagrafici.CodiceFiscale);
                                    // This name is used only for messages and for nothing in the
                                    // lookup itself.
                                    if (Fe122Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici
                                            .Anagrafica.Items.Count() == 1)
                                        CliforImport = Fe122Import.FatturaElettronicaHeader.CedentePrestatore
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0];
                                    else
                                        CliforImport = Fe122Import.FatturaElettronicaHeader.CedentePrestatore
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0] + " " +
                                                       Fe122Import.FatturaElettronicaHeader.CedentePrestatore
                                                           .DatiAnagrafici
                                                           .Anagrafica.Items[1];
                                    break;
                                // "v1.2.3" uses Fe123Import and is the last listed "ORD" version;
                                // any other version string matches no case.
                                case "v1.2.3":
                                    // Same VAT-first lookup, with the first matching entry in
                                    // ListaClifor winning.
                                    if (Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici
                                            .IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fe123Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .DatiAnagrafici
                                                     .IdFiscaleIVA
                                                     .IdCodice);
                                    // Tax code fallback, guarded against an empty or null code in
                                    // the invoice.
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(Fe123Import.FatturaElettronicaHeader
                                            .CedentePrestatore
                                            .DatiAnagrafici
                                            .CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fe123Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .DatiAnagrafici.CodiceFiscale);
                                    // Display name from one item, or from the first two joined by
                                    // a space.
                                    if (Fe123Import.FatturaElettronicaHeader.CedentePrestatore.DatiAnagrafici
                                            .Anagrafica.Items.Count() == 1)
                                        CliforImport = Fe123Import.FatturaElettronicaHeader.CedentePrestatore
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0];
                                    else
                                        CliforImport = Fe123Import.FatturaElettronicaHeader.CedentePrestatore
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0] + " " +
                                                       Fe123Import.FatturaElettronicaHeader.CedentePrestatore
                                                           .DatiAnagrafici
                                                           .Anagrafica.Items[1];
                                    break;
                            }

                            // Ends the "ORD" layout for the issuer side.
                            break;
                        // In the "SEM" layout there is no DatiAnagrafici level: VAT, tax code and
                        // name items hang directly off CedentePrestatore.
                        case "SEM":
                            // Three "SEM" versions are listed; any other leaves CliforFE null.
                            switch (VersioneXml)
                            {
                                // "v1.0" reads from Fes10Import.
                                case "v1.0":
                                    // Compares CedentePrestatore.IdFiscaleIVA.IdCodice with
                                    // PartitaIva, but only when IdFiscaleIVA is present.
                                    if (Fes10Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fes10Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .IdFiscaleIVA.IdCodice);
                                    // The tax code is read from CedentePrestatore itself and tried
                                    // only if the VAT lookup failed and the code is not empty.
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(
                                            Fes10Import.FatturaElettronicaHeader.CedentePrestatore
                                                .CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fes10Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .CodiceFiscale);
                                    // The name comes from CedentePrestatore.Items: one item as is,
                                    // otherwise the first two joined by a space.
                                    if (Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() == 1)
                                        CliforImport =
                                            Fes10Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                    else
                                        CliforImport = Fes10Import.FatturaElettronicaHeader.CedentePrestatore
                                                           .Items[0] + " "
                                                       + Fes10Import.FatturaElettronicaHeader.CedentePrestatore
                                                           .Items[1];
                                    break;
                                // "v1.0.1" applies the same three steps to Fes101Import.
                                case "v1.0.1":
                                    // VAT lookup; the first registry entry with an equal
                                    // PartitaIva is taken.
                                    if (Fes101Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fes101Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .IdFiscaleIVA.IdCodice);
                                    // Tax code fallback, run only when CliforFE is still null.
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(
                                            Fes101Import.FatturaElettronicaHeader.CedentePrestatore
                                                .CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fes101Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .CodiceFiscale);
                                    // Name built from one item, or from the first two items.
                                    if (Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() ==
                                        1)
                                        CliforImport =
                                            Fes101Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                    else
                                        CliforImport = Fes101Import.FatturaElettronicaHeader.CedentePrestatore
                                                           .Items[0] + " "
                                                       + Fes101Import.FatturaElettronicaHeader
                                                           .CedentePrestatore
                                                           .Items[1];
                                    break;

                                // "v1.0.2" applies the same three steps to Fes102Import.
                                case "v1.0.2":
                                    // VAT lookup on the issuer's IdCodice.
                                    if (Fes102Import.FatturaElettronicaHeader.CedentePrestatore.IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fes102Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .IdFiscaleIVA.IdCodice);
                                    // Tax code fallback with the same empty-value guard.
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(Fes102Import.FatturaElettronicaHeader
                                            .CedentePrestatore
                                            .CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fes102Import.FatturaElettronicaHeader.CedentePrestatore
                                                     .CodiceFiscale);
                                    // Display name for the not-found message.
                                    if (Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items.Count() ==
                                        1)
                                        CliforImport =
                                            Fes102Import.FatturaElettronicaHeader.CedentePrestatore.Items[0];
                                    else
                                        CliforImport = Fes102Import.FatturaElettronicaHeader.CedentePrestatore
                                                           .Items[0] + " "
                                                       + Fes102Import.FatturaElettronicaHeader
                                                           .CedentePrestatore
                                                           .Items[1];
                                    break;
                            }

                            // Ends the "SEM" layout for the issuer side.
                            break;
                    }

                    // Ends the "A" provenance; control continues to the reconcile step below the
                    // switch.
                    break;
                // "M", "H" and "P" fall through to one shared body, so all three check
                // CessionarioCommittente instead of CedentePrestatore.
                case "M":
                case "H":
                case "P":
                    // Same format split as the issuer side, but over CessionarioCommittente.
                    switch (FormatoXml)
                    {
                        // In "ORD", the recipient's identifiers sit under
                        // CessionarioCommittente.DatiAnagrafici, mirroring the issuer paths.
                        case "ORD":
                            // The four "ORD" versions listed here are the same as on the issuer
                            // side; others leave CliforFE null.
                            switch (VersioneXml)
                            {
                                // "v1.2" reads the recipient from Fe12Import.
                                case "v1.2":
                                    // VAT lookup on the recipient's IdCodice, only when
                                    // IdFiscaleIVA is present.
                                    if (Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici.IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fe12Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .DatiAnagrafici
                                                     .IdFiscaleIVA
                                                     .IdCodice);
                                    // The recipient's tax code is tried only if the VAT step found
                                    // nothing and the code is not empty.
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(Fe12Import.FatturaElettronicaHeader
                                            .CessionarioCommittente
                                            .DatiAnagrafici
                                            .CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fe12Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .DatiAnagrafici.CodiceFiscale);
                                    // Recipient display name: one item alone, or the first two
                                    // joined by a space.
                                    if (Fe12Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici
                                            .Anagrafica.Items.Count() == 1)
                                        CliforImport = Fe12Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0];
                                    else
                                        CliforImport = Fe12Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0] + " " +
                                                       Fe12Import.FatturaElettronicaHeader.CessionarioCommittente
                                                           .DatiAnagrafici
                                                           .Anagrafica.Items[1];
                                    break;
                                // "v1.2.1" does the same on Fe121Import.
                                case "v1.2.1":
                                    // VAT lookup; among duplicate PartitaIva values, the first
                                    // entry in ListaClifor wins.
                                    if (Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici
                                            .IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fe121Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .DatiAnagrafici
                                                     .IdFiscaleIVA
                                                     .IdCodice);
                                    // Tax code fallback for the recipient.
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(Fe121Import.FatturaElettronicaHeader
                                            .CessionarioCommittente
                                            .DatiAnagrafici
                                            .CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fe121Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .DatiAnagrafici.CodiceFiscale);
                                    // Recipient name for the message.
                                    if (Fe121Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici
                                            .Anagrafica.Items.Count() == 1)
                                        CliforImport = Fe121Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0];
                                    else
                                        CliforImport = Fe121Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0] + " " +
                                                       Fe121Import.FatturaElettronicaHeader.CessionarioCommittente
                                                           .DatiAnagrafici
                                                           .Anagrafica.Items[1];
                                    break;
                                // "v1.2.2" does the same on Fe122Import.
                                case "v1.2.2":
                                    // Recipient VAT lookup.
                                    if (Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici
                                            .IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fe122Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .DatiAnagrafici
                                                     .IdFiscaleIVA
                                                     .IdCodice);
                                    // Recipient tax code fallback.
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(Fe122Import.FatturaElettronicaHeader
                                            .CessionarioCommittente
                                            .DatiAnagrafici
                                            .CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fe122Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .DatiAnagrafici.CodiceFiscale);
                                    // Recipient display name.
                                    if (Fe122Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici
                                            .Anagrafica.Items.Count() == 1)
                                        CliforImport = Fe122Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0];
                                    else
                                        CliforImport = Fe122Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0] + " " +
                                                       Fe122Import.FatturaElettronicaHeader.CessionarioCommittente
                                                           .DatiAnagrafici
                                                           .Anagrafica.Items[1];
                                    break;
                                // "v1.2.3" does the same on Fe123Import.
                                case "v1.2.3":
                                    // Recipient VAT lookup.
                                    if (Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici
                                            .IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fe123Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .DatiAnagrafici
                                                     .IdFiscaleIVA
                                                     .IdCodice);
                                    // Recipient tax code fallback.
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(Fe123Import.FatturaElettronicaHeader
                                            .CessionarioCommittente
                                            .DatiAnagrafici
                                            .CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fe123Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .DatiAnagrafici.CodiceFiscale);
                                    // Recipient display name.
                                    if (Fe123Import.FatturaElettronicaHeader.CessionarioCommittente.DatiAnagrafici
                                            .Anagrafica.Items.Count() == 1)
                                        CliforImport = Fe123Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0];
                                    else
                                        CliforImport = Fe123Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .DatiAnagrafici
                                            .Anagrafica.Items[0] + " " +
                                                       Fe123Import.FatturaElettronicaHeader.CessionarioCommittente
                                                           .DatiAnagrafici
                                                           .Anagrafica.Items[1];
                                    break;
                            }

                            // Ends the "ORD" layout for the recipient side.
                            break;
                        // In "SEM", the recipient keeps its VAT and tax code under
                        // IdentificativiFiscali and its name under AltriDatiIdentificativi, unlike
                        // the issuer.
                        case "SEM":
                            switch (VersioneXml)
                            {
                                // "v1.0" reads the recipient from Fes10Import.
                                case "v1.0":
                                    // VAT lookup through
                                    // IdentificativiFiscali.IdFiscaleIVA.IdCodice.
                                    if (Fes10Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .IdentificativiFiscali.IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fes10Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .IdentificativiFiscali.IdFiscaleIVA.IdCodice);
                                    // Tax code fallback through
                                    // IdentificativiFiscali.CodiceFiscale.
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(Fes10Import.FatturaElettronicaHeader
                                            .CessionarioCommittente
                                            .IdentificativiFiscali.CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fes10Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .IdentificativiFiscali.CodiceFiscale);
                                    // Name from AltriDatiIdentificativi.Items: one item, or the
                                    // first two joined by a space.
                                    if (Fes10Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .AltriDatiIdentificativi.Items.Count() == 1)
                                        CliforImport = Fes10Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .AltriDatiIdentificativi.Items[0];
                                    else
                                        CliforImport = Fes10Import.FatturaElettronicaHeader.CessionarioCommittente
                                                           .AltriDatiIdentificativi.Items[0] + " "
                                                       + Fes10Import.FatturaElettronicaHeader
                                                           .CessionarioCommittente.AltriDatiIdentificativi
                                                           .Items[1];
                                    break;
                                // "v1.0.1" repeats these steps on Fes101Import.
                                case "v1.0.1":
                                    // Recipient VAT lookup.
                                    if (Fes101Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .IdentificativiFiscali.IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fes101Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .IdentificativiFiscali.IdFiscaleIVA.IdCodice);
                                    // Recipient tax code fallback.
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(Fes101Import.FatturaElettronicaHeader
                                            .CessionarioCommittente
                                            .IdentificativiFiscali.CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fes101Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .IdentificativiFiscali.CodiceFiscale);
                                    // Recipient name.
                                    if (Fes101Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .AltriDatiIdentificativi.Items.Count() == 1)
                                        CliforImport = Fes101Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .AltriDatiIdentificativi.Items[0];
                                    else
                                        CliforImport = Fes101Import.FatturaElettronicaHeader.CessionarioCommittente
                                                           .AltriDatiIdentificativi.Items[0] + " "
                                                       + Fes101Import.FatturaElettronicaHeader
                                                           .CessionarioCommittente
                                                           .AltriDatiIdentificativi.Items[1];
                                    break;
                                // "v1.0.2" repeats these steps on Fes102Import.
                                case "v1.0.2":
                                    // Recipient VAT lookup.
                                    if (Fes102Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .IdentificativiFiscali.IdFiscaleIVA !=
                                        null)
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.PartitaIva ==
                                                 Fes102Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .IdentificativiFiscali.IdFiscaleIVA.IdCodice);
                                    // Recipient tax code fallback.
                                    if (CliforFE == null &&
                                        !string.IsNullOrEmpty(Fes102Import.FatturaElettronicaHeader
                                            .CessionarioCommittente
                                            .IdentificativiFiscali.CodiceFiscale))
                                        CliforFE = ListaClifor.FirstOrDefault(
                                            x => x.DatiAnagrafici.CodiceFiscale ==
                                                 Fes102Import.FatturaElettronicaHeader.CessionarioCommittente
                                                     .IdentificativiFiscali.CodiceFiscale);
                                    // Recipient name.
                                    if (Fes102Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .AltriDatiIdentificativi.Items.Count() == 1)
                                        CliforImport = Fes102Import.FatturaElettronicaHeader.CessionarioCommittente
                                            .AltriDatiIdentificativi.Items[0];
                                    else
                                        CliforImport = Fes102Import.FatturaElettronicaHeader.CessionarioCommittente
                                                           .AltriDatiIdentificativi.Items[0] + " "
                                                       + Fes102Import.FatturaElettronicaHeader
                                                           .CessionarioCommittente
                                                           .AltriDatiIdentificativi.Items[1];
                                    break;
                            }

                            break;
                    }

                    break;
                // An unrecognised Provenienza does no lookup at all, so CliforFE stays null from
                // the reset above and the record goes to the not-found branch.
                default: break;
            }

            // Reconcile step: it runs only when a match exists and its IdAnagrafica differs from
            // the stored one. When the ids agree, nothing is written, even if the stored
            // RagionprineVane differs from the registry.
            if (CliforFE != null && tabellaFe.IdAnagrafica != CliforFE.IdAnagrafica)
            {
                // Despite its name, nuovo is the entry currently linked to the record, found by
                // the stored IdAnagrafica. First requires that id to be present in ListaClifor.
                var nuovo = ListaClifor.First(x => x.IdAnagrafica == tabellaFe.IdAnagrafica);
                // The message lists the found name and id first, then the currently linked name
                // and id, with ids zero-padded to six digits (42 becomes "000042"). It offers only
                // OK, so the overwrite below always follows.
                MessageBox.Show("Anagrafica errata :" + CliforFE.DatiAnagrafici.RagionprineVane.Trim() + " - " +
                                CliforFE.IdAnagrafica.ToString("000000") + " - " + nuovo.DatiAnagrafici.RagionprineVane.Trim() + " - " + nuovo.IdAnagrafica.ToString("000000"));
                // Relinks the record to the found entry. The object inside ListaTabellaFE changes
                // in memory as well as in storage.
                tabellaFe.IdAnagrafica = CliforFE.IdAnagrafica;
                // The name is copied as stored in the registry, without the Trim applied in the
                // message.
                tabellaFe.RagionprineVane = CliforFE.DatiAnagrafici.RagionprineVane;
                // Persists the corrected link and name for this record before the loop moves on.
                provider.AggiornaTabellaFE(tabellaFe);
            }
            else if (CliforFE == null)
            {
                // Reached whenever no lookup matched, including unlisted provenance, format or
                // version. CliforImport gives the name as read from the invoice.
                MessageBox.Show("Anagrafica non trovata :" + CliforImport);
                // CliforFE is read right after this call, so RicercaCliforImport is expected to
                // leave the user's chosen entry in CliforFE.
                RicercaCliforImport();
                // Links the record to whatever entry the search left in CliforFE.
                tabellaFe.IdAnagrafica = CliforFE.IdAnagrafica;
                // Copies that entry's RagionprineVane so the stored name agrees with the new link.
                tabellaFe.RagionprineVane = CliforFE.DatiAnagrafici.RagionprineVane;
                // Saved the same way as in the mismatch branch.
                provider.AggiornaTabellaFE(tabellaFe);
            }
        }

        // Shown once after the loop ends, including when ListaTabellaFE is empty.
        MessageBox.Show("Fine");
    }

    #endregion
}
