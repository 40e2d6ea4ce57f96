/*
 * Fills in the issuer part of an electronic-invoice header before serialization, in two versions:
 * one for the ClasseFE12 object model and one for the ClasseFE121 model. Both versions follow the
 * same steps. The portal code on FEAnno and its swSoloXml flag decide whether a third-party
 * intermediary block with fixed fiscal identifiers and a name is attached, and which
 * SoggettoEmittente code is written. A final check on CliforFE, Provenienza and DatiFe can then
 * override that code with "CC". The ClasseFE121 version also sets SoggettoEmittenteSpecified, the
 * XmlSerializer switch that decides whether the optional SoggettoEmittente element is written at
 * all.
 */
using Libreria;
using LibreriaWS.WSAttivazioni;
using Newtonsoft.Json;
using Fattel = FatturazioneElettronica.ClasseFE12;
using Fattel1 = FatturazioneElettronica.ClasseFE121;
using Microsoft.EntityFrameworkCore;
using FatturazioneElettronica.Model;
using System.Xml.Serialization;
using System.Windows;
using System.Windows.Controls;
using System.Security.Cryptography;


namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {     
        /// <summary>
        /// Works on the ClasseFE12 model and changes fe in place. It reads only the FEAnno,
        /// CliforFE, Provenienza and DatiFe members, so those must be loaded before the call.
        /// fe.FatturaElettronicaHeader must already exist, because every assignment goes through it
        /// without creating it. The header is built in two stages. First a portal-dependent issuer
        /// code is set, with or without an intermediary block. Then a self-billing check can
        /// replace that code with "CC" while leaving any intermediary block in place.
        /// </summary>
        private Fattel.FatturaElettronicaType ImpostaTerzoIntermediario(Fattel.FatturaElettronicaType fe)
        {
            // This first branch runs when a year configuration is present and swSoloXml is null or
            // false, so a missing flag counts the same as false. Every other case, including a
            // null FEAnno, goes to the else switch below, which reads FEAnno.Portale directly.
            if (FEAnno != null && (FEAnno.swSoloXml == null || FEAnno.swSoloXml == false))
            {
                // In this branch only "AI" and "EI" build an intermediary block. "TS", "IP" and
                // any other code match no case and leave TerzoIntermediarioOSoggettoEmittente as
                // it came in. They still receive "TZ" after the switch.
                switch (FEAnno.Portale)
                {
                    case "AI":
                        // Each nested object is created new, top-down, so any intermediary block
                        // already on the header is replaced, not merged. The parent objects must
                        // be assigned before their children, or the chained property access fails
                        // on null.
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new Fattel.TerzoIntermediarioSoggettoEmittenteType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new Fattel.DatiAnagraficiTerzoIntermediarioType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new Fattel.IdFiscaleType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "04383420405";
                        // For "AI" the same fixed value goes into both IdFiscaleIVA.IdCodice and
                        // CodiceFiscale. The "EI" case below sets only IdFiscaleIVA.
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.CodiceFiscale = "04383420405";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new Fattel.AnagraficaType();
                        // Items and ItemsElementName are parallel arrays: the name at an index
                        // tells the serializer which element the value at the same index becomes.
                        // Both arrays must keep the same length, and a value and bridator name must sit
                        // at the same index.
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new Fattel.AnagraficaType.ItemsChoiceType[3];
                        // Only index 1 of the three slots is filled. Items[0] and Items[2] stay
                        // null, and their ItemsElementName slots keep the enum's default first
                        // member. If a second name part is added, it must go into a free index of
                        // both arrays.
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "Intermediario Alfa S.r.l.";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = Fattel.AnagraficaType.ItemsChoiceType.Denominazione;
                        break;
                    // Builds the same structure as "AI" with a different fixed identifier and
                    // name. No CodiceFiscale is set here, so that element stays null on the
                    // intermediary.
                    case "EI":
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new Fattel.TerzoIntermediarioSoggettoEmittenteType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new Fattel.DatiAnagraficiTerzoIntermediarioType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new Fattel.IdFiscaleType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "01171870122";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new Fattel.AnagraficaType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new Fattel.AnagraficaType.ItemsChoiceType[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "GRUPPO SIGES S.R.L.";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = Fattel.AnagraficaType.ItemsChoiceType.Denominazione;
                        break;
                }
                // Runs for every portal code in this branch, including codes that matched no case
                // above. For example, Portale "IP" with swSoloXml false still ends up as "TZ"
                // here, unlike the else branch, where "IP" clears the code. In the FatturaPA
                // schema, "TZ" marks the document as issued by a third party.
                fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
            }
            else switch (FEAnno.Portale)
            {
                case "AI":
                    if (FEAnno.swSoloXml == null || FEAnno.swSoloXml == false)
                    {
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new Fattel.TerzoIntermediarioSoggettoEmittenteType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new Fattel.DatiAnagraficiTerzoIntermediarioType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new Fattel.IdFiscaleType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "04383420405";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.CodiceFiscale = "04383420405";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new Fattel.AnagraficaType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new Fattel.AnagraficaType.ItemsChoiceType[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "Intermediario Alfa S.r.l.";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = Fattel.AnagraficaType.ItemsChoiceType.Denominazione;
                        fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                    }
                    else
                    {
                        // In this else branch a non-null FEAnno always has swSoloXml true, so this
                        // path runs for "AI". It writes only the issuer code and attaches no
                        // intermediary block.
                        fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                    }
                    break;
                case "EI":
                    if (FEAnno.swSoloXml == null || FEAnno.swSoloXml == false)
                    {
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new Fattel.TerzoIntermediarioSoggettoEmittenteType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new Fattel.DatiAnagraficiTerzoIntermediarioType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new Fattel.IdFiscaleType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "01171870122";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new Fattel.AnagraficaType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new Fattel.AnagraficaType.ItemsChoiceType[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "GRUPPO SIGES S.R.L.";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = Fattel.AnagraficaType.ItemsChoiceType.Denominazione;
                        fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                    }
                    else
                    {
                        // Same as the "AI" XML-only path: "EI" gets the "TZ" code with no
                        // intermediary block.
                        fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                    }
                    break;

                // "TS" builds its intermediary block only here, when FEAnno is null or swSoloXml
                // is true. In the first branch "TS" gets "TZ" but no block. Like "AI", it sets
                // both IdCodice and CodiceFiscale to the same fixed value.
                case "TS":
                    fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new Fattel.TerzoIntermediarioSoggettoEmittenteType();
                    fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new Fattel.DatiAnagraficiTerzoIntermediarioType();
                    fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new Fattel.IdFiscaleType();
                    fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                    fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "01641790702";
                    fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.CodiceFiscale = "01641790702";                       
                    fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new Fattel.AnagraficaType();
                    fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                    fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new Fattel.AnagraficaType.ItemsChoiceType[3];
                    fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "TEAMSYSTEM SERVICE SRL";
                    fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = Fattel.AnagraficaType.ItemsChoiceType.Denominazione;
                    fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                    break;
                // "IP" is the only portal code that clears the issuer code instead of setting
                // "TZ". It does not touch TerzoIntermediarioOSoggettoEmittente, so a block already
                // on fe stays. The self-billing check below can still set "CC" afterwards.
                case "IP":
                    fe.FatturaElettronicaHeader.SoggettoEmittente = null;
                    break;
                // Any other code, including a null Portale, since a switch on a null string falls
                // to default, gets "TZ" with no intermediary block.
                default:
                    fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                    break;
            }

            // Self-billing override, checked after the portal logic so it always wins. It applies
            // when the counterparty is flagged for self-billing, when Provenienza is "CON", or
            // when Provenienza is "HTL" and DatiFe carries a non-empty CodiceAutoFattura. For
            // example, Provenienza "HTL" with DatiFe null keeps the portal result. "CC" is the
            // schema code for the buyer or client issuing the document.
            if ((CliforFE.swAutofattura == true || Provenienza == "CON") || (Provenienza == "HTL" && DatiFe != null && !string.IsNullOrEmpty(DatiFe.CodiceAutoFattura)))
                fe.FatturaElettronicaHeader.SoggettoEmittente = "CC";

            // Returns the same instance it received, now modified, so callers can either chain the
            // call or ignore the result.
            return fe;

        }

        /// <summary>
        /// Overload for the ClasseFE121 model with the same branching as the ClasseFE12 version.
        /// The difference is that every path that assigns a non-null code also sets
        /// SoggettoEmittenteSpecified to true. XmlSerializer writes an optional value-type element
        /// only when its matching Specified flag is true, so without that flag the code assigned
        /// here would not reach the XML. When changing one overload, the other must be kept in step
        /// by hand.
        /// </summary>
        private Fattel1.FatturaElettronicaType ImpostaTerzoIntermediario(Fattel1.FatturaElettronicaType fe)
        {
            // This uses the same test as the ClasseFE12 version: a present configuration with
            // swSoloXml null or false goes here, and everything else goes to the else switch.
            if (FEAnno != null && (FEAnno.swSoloXml == null || FEAnno.swSoloXml == false))
            {
                switch (FEAnno.Portale)
                {
                    case "AI":
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new Fattel1.TerzoIntermediarioSoggettoEmittenteType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new Fattel1.DatiAnagraficiTerzoIntermediarioType();
                        // The fully qualified ClasseFE121 type names used in this case name the
                        // same types as the Fattel1 alias used in the other cases.
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new FatturazioneElettronica.ClasseFE121.IdFiscaleType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "04383420405";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.CodiceFiscale = "04383420405";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new FatturazioneElettronica.ClasseFE121.AnagraficaType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                        // In this model ItemsChoiceType sits directly in the ClasseFE121
                        // namespace. In ClasseFE12 it is nested inside AnagraficaType, which is
                        // why the two overloads spell it differently.
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new FatturazioneElettronica.ClasseFE121.ItemsChoiceType[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "Intermediario Alfa S.r.l.";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = Fattel1.ItemsChoiceType.Denominazione;
                        break;
                    // As in the ClasseFE12 version, "EI" builds the block without a CodiceFiscale.
                    case "EI":
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new Fattel1.TerzoIntermediarioSoggettoEmittenteType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new Fattel1.DatiAnagraficiTerzoIntermediarioType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new Fattel1.IdFiscaleType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "01171870122";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new Fattel1.AnagraficaType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new Fattel1.ItemsChoiceType[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "GRUPPO SIGES S.R.L.";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = Fattel1.ItemsChoiceType.Denominazione;
                        break;
                }
                // The code is set for every portal in this branch. The Specified flag on the next
                // line must be set with it, or the element is dropped when the header is
                // serialized.
                fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
            }
            else switch (FEAnno.Portale)
                {
                    case "AI":
                        if (FEAnno.swSoloXml == null || FEAnno.swSoloXml == false)
                        {
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new Fattel1.TerzoIntermediarioSoggettoEmittenteType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new Fattel1.DatiAnagraficiTerzoIntermediarioType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new Fattel1.IdFiscaleType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "04383420405";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.CodiceFiscale = "04383420405";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new Fattel1.AnagraficaType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new Fattel1.ItemsChoiceType[3];
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "Intermediario Alfa S.r.l.";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = Fattel1.ItemsChoiceType.Denominazione;
                            fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                            fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                        }
                        else
                        {
                            // This is the path "AI" takes here when swSoloXml is true: only the
                            // issuer code and its flag are set, with no intermediary block.
                            fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                            fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;

                        }
                        break;
                    case "EI":
                        if (FEAnno.swSoloXml == null || FEAnno.swSoloXml == false)
                        {
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new Fattel1.TerzoIntermediarioSoggettoEmittenteType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new Fattel1.DatiAnagraficiTerzoIntermediarioType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new Fattel1.IdFiscaleType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "01171870122";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new Fattel1.AnagraficaType();
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new Fattel1.ItemsChoiceType[3];
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "GRUPPO SIGES S.R.L.";
                            fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = Fattel1.ItemsChoiceType.Denominazione;
                            fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                            fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                        }
                        else
                        {
                            // This is the path "EI" takes here when swSoloXml is true: the "TZ"
                            // code and its flag are set, with no intermediary block.
                            fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                            fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                        }
                        break;

                    // As in the ClasseFE12 version, "TS" gets its intermediary block only in this
                    // branch, with IdCodice and CodiceFiscale set to the same value.
                    case "TS":
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente = new Fattel1.TerzoIntermediarioSoggettoEmittenteType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici = new Fattel1.DatiAnagraficiTerzoIntermediarioType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA = new Fattel1.IdFiscaleType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdPaese = "IT";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.IdFiscaleIVA.IdCodice = "01641790702";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.CodiceFiscale = "01641790702";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica = new Fattel1.AnagraficaType();
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items = new string[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName = new Fattel1.ItemsChoiceType[3];
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.Items[1] = "TEAMSYSTEM SERVICE SRL";
                        fe.FatturaElettronicaHeader.TerzoIntermediarioOSoggettoEmittente.DatiAnagrafici.Anagrafica.ItemsElementName[1] = Fattel1.ItemsChoiceType.Denominazione;
                        fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                        fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
                        break;
                    case "IP":
                        // SoggettoEmittenteSpecified is left as it was. On a header where it is
                        // still false, the element is omitted. If it was already true, whether a
                        // null value is written depends on how the generated member is declared.
                        fe.FatturaElettronicaHeader.SoggettoEmittente = null;
                        break;
                    // Fallback for unmatched or null portal codes: "TZ" plus its Specified flag,
                    // and no intermediary block.
                    default:
                        fe.FatturaElettronicaHeader.SoggettoEmittente = "TZ";
                        fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;

                        break;
                }

            // This is the same self-billing test as in the ClasseFE12 version. The "CC" code must
            // also set the Specified flag, because the "IP" path may have left that flag false.
            if ((CliforFE.swAutofattura == true || Provenienza == "CON") || (Provenienza == "HTL" && DatiFe != null && !string.IsNullOrEmpty(DatiFe.CodiceAutoFattura)))
            {
                fe.FatturaElettronicaHeader.SoggettoEmittente = "CC";
                fe.FatturaElettronicaHeader.SoggettoEmittenteSpecified = true;
            }

            // Returns the argument itself after the in-place changes, the same as the ClasseFE12
            // overload.
            return fe;
        }

    }
}
