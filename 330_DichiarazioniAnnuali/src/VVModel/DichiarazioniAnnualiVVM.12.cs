/*
 * Builds the detail records of the annual declaration's self-employed income section for one
 * company, with one method for each year's field numbering (2013, 2014 and 2015). Each method
 * loads the headers and detail rows through provider, walks the headers in order, and walks each
 * header's details ordered by IdEstinto. For each detail it starts a record with intestarigo,
 * fills numbered fields with infofloppy and writes the class field recorddati to the stream with
 * scrivirecord, so these three calls must stay in that order. The methods also set the shared
 * fields cfpercipiente and StringaStampa, and they send the payee's personal data only with the
 * first detail of each header.
 */
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.Model;
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        /// <summary>
        /// Writes the self-employed income records for one company using the 2013 field numbering.
        /// Each payee header yields one registration number, and each of bridator detail rows yields one
        /// record, so a payee with three details produces three records that share that number.
        /// </summary>
        private void FileTelematicoLA2013(Aziende azienda, StreamWriter file770)
        {
            // GetDatiStampaLA takes both collections as out arguments, so C# requires it to assign
            // them before returning and these empty instances are replaced.
            ObservableCollection<Latestata770> Modelli770 = new ObservableCollection<Latestata770>();
            ObservableCollection<Ladettaglio770> Modelli770Dettaglio = new ObservableCollection<Ladettaglio770>();
            // Headers and details come back as two flat collections for this company and
            // AnnoRedditi; the inner loop below pairs them again by matching IdTestata to the
            // header Id.
            provider.GetDatiStampaLA(azienda, AnnoRedditi, out Modelli770, out Modelli770Dettaglio);
            ObservableCollection<int?> idestinti = new ObservableCollection<int?>(Modelli770Dettaglio
                .Select(x => x.IdEstinto)
                .Distinct());
            // The counter starts at 1 and goes to intestarigo and to every infofloppy call, so
            // every record written for one header carries the same number.
            Int32 assregistrazioni = 1;
            foreach (Latestata770 item in Modelli770)
            {
                // Reset for each header so that the payee's personal data is loaded at most once
                // per header, on its first detail, and never carried over from the previous payee.
                PercipienteStampa percipiente = null;
                // cont numbers the details within the current header from 1 upward after the
                // increment below; the value 1 marks the detail that also carries the personal
                // data fields.
                int cont = 0;
                // Ordering by the nullable IdEstinto puts details without one first, because the
                // default comparer sorts null before any value; the first detail therefore has an
                // IdEstinto only when every detail of the header has one.
                foreach (Ladettaglio770 item2 in Modelli770Dettaglio
                    .Where(x => x.IdTestata == item.Id)
                    .OrderBy(x => x.IdEstinto))
                {
                    // Runs before both the increment and intestarigo, so it receives the previous
                    // detail's number, or 0 on a header's first detail, and field 0 is set before
                    // this record's header is built.
                    if (item2.IdEstinto != null)
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 0, "CF", provider.GetCodiceFiscaleEstinto(item2.IdEstinto));
                    cont++;
                    // Loaded lazily on the first detail. A header with no details never triggers
                    // this lookup and leaves cfpercipiente holding the previous payee's value.
                    if (percipiente == null)
                    {
                        percipiente = provider.GetDatiAnagraficiPercipiente(item.IdAnagrafica, AnnoRedditi);
                        // cfpercipiente is a class field, so after the loop it holds the fiscal
                        // code of the last payee that had at least one detail.
                        cfpercipiente = percipiente.CodiceFiscale;
                    }
                    // StringaStampa is overwritten for every detail and holds the company and
                    // payee names for the record being built.
                    StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                    // The record header is rebuilt for every detail, because each detail is
                    // written as bridator own record by scrivirecord below.
                    intestarigo("H", azienda.CodiceFiscale, assregistrazioni);
                    // The personal fields are written only on the first detail, so a header with
                    // three details sends them once, on the record where cont is 1.
                    if (cont == 1)
                    {
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 1, "CF", percipiente.CodiceFiscale);
                        // An empty surname puts the business name in field 2 and leaves field 3
                        // unset; otherwise surname goes to field 2 and first name to field 3.
                        if (String.IsNullOrEmpty(percipiente.Cognome))
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 2, "AN", percipiente.RagionprineVane);
                        else
                        {
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 2, "AN", percipiente.Cognome);
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 3, "AN", percipiente.Nome);
                        }
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 4, "AN", percipiente.Sesso);
                        // The birth date is read as dd/mm/yyyy: "25/12/1970" gives day 25 from
                        // characters 0–1, month 12 from 3–4 and year 1970 from index 6 on. A
                        // shorter string throws from Substring, non-digits throw from ToInt16 and
                        // an impossible day or month throws from the DateTime constructor.
                        if (!String.IsNullOrEmpty(percipiente.DataNascita))
                        {
                            DateTime dt = new DateTime(
                                (Int16)Convert.ToInt16(percipiente.DataNascita.Substring(6)),
                                (Int16)Convert.ToInt16(percipiente.DataNascita.Substring(3, 2)),
                                (Int16)Convert.ToInt16(percipiente.DataNascita.Substring(0, 2)));
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 5, "DT", dt);
                        }
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 6, "AN", percipiente.ComuneNascita);
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 7, "AN", percipiente.ProvinciaNascita);
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 8, "AN", percipiente.ComuneAnnoRedditi);
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 9, "AN", percipiente.ProvAnnoRedditi);
                        // Only the first detail's Causale is checked here, so the region code
                        // depends on that detail alone, even if later details of the same payee
                        // have other causals.
                        if (item2.Causale == "N")
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 10, "N2", percipiente.CodiceRegione);
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 11, "AN", percipiente.Indirizzo);
                        // Because of the ordering above, this "7" is written only when every
                        // detail of the header has an IdEstinto.
                        if (item2.IdEstinto != null)
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 13, "N1", "7");
                    }
                    // Fields 18 to 48 are written for every detail, so each record carries its own
                    // causal, year and amounts. Only the payee data above is limited to the first
                    // record.
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 18, "AN", item2.Causale);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 19, "DA", item2.Anno);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 20, "CB", item2.swAnticipazione);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 21, "VP", item2.AmmontareLordo);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 22, "VP", item2.SommeNonSoggette);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 23, "VP", item2.Codice);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 24, "VP", item2.AltreNonSoggette);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 25, "VP", item2.Imponibile);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 26, "VP", item2.RitenuteAcconto);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 27, "VP", item2.RitenuteImposta);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 28, "VP", item2.RitenuteSospese);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 29, "VP", item2.AddizionaleRegionaleAcconto);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 30, "VP", item2.AddizionaleRegionaleImposta);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 31, "VP", item2.AddizionaleRegionaleSospesa);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 32, "VP", item2.ImponibileAnniPrecedenti);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 33, "VP", item2.RitenuteAnniPrecedenti);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 34, "VP", item2.ContributiSoggettoErogante);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 35, "VP", item2.ContributiPercipiente);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 36, "VP", item2.SpeseRimborsate);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 37, "VP", item2.RitenuteRimborsate);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 38, "VP", item2.SommePreFallimento);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 39, "VP", item2.SommeCuratore);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 40, "AN", item2.CausaleAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 41, "CF", item2.CodiceFiscaleAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 42, "VP", item2.ImponibileAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 43, "VP", item2.RitenuteAccontoAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 44, "VP", item2.RitenuteImpostaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 45, "VP", item2.RitenuteSospeseAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 46, "VP", item2.AddizionaleRegionaleAccontoAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 47, "VP", item2.AddizionaleRegionaleImpostaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 48, "VP", item2.AddizionaleRegionaleSospesaAltro);
                
                    // Writes the record built by intestarigo and the infofloppy calls above, once
                    // per detail.
                    scrivirecord(file770, recorddati);
                }
                // The increment happens even for a header with no details. Headers with 2, 0 and 1
                // details use numbers 1, 2 and 3, but only 1 and 3 appear in the file.
                assregistrazioni++;
            }
        }

        /// <summary>
        /// Same flow as the 2013 version, but with the 2014 numbering: Causale "N" also adds the
        /// municipality code, the address moves to field 12, the heir flag and exceptional events
        /// come from the header, and municipal surcharge fields push the detail fields up to 55.
        /// </summary>
        private void FileTelematicoLA2014(Aziende azienda, StreamWriter file770)
        {
            ObservableCollection<Latestata770> Modelli770 = new ObservableCollection<Latestata770>();
            ObservableCollection<Ladettaglio770> Modelli770Dettaglio = new ObservableCollection<Ladettaglio770>();
            provider.GetDatiStampaLA(azienda, AnnoRedditi, out Modelli770, out Modelli770Dettaglio);
            ObservableCollection<int?> idestinti = new ObservableCollection<int?>(Modelli770Dettaglio
                .Select(x => x.IdEstinto)
                .Distinct());
            Int32 assregistrazioni = 1;
            foreach (Latestata770 item in Modelli770)
            {
                PercipienteStampa percipiente = null;
                int cont = 0;
                foreach (Ladettaglio770 item2 in Modelli770Dettaglio
                    .Where(x => x.IdTestata == item.Id)
                    .OrderBy(x => x.IdEstinto))
                {
                    // As in 2013, this runs before cont is incremented and before intestarigo, so
                    // the first detail of a header passes 0.
                    if (item2.IdEstinto != null)
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 0, "CF", provider.GetCodiceFiscaleEstinto(item2.IdEstinto));
                    cont++;
                    if (percipiente == null)
                    {
                        percipiente = provider.GetDatiAnagraficiPercipiente(item.IdAnagrafica, AnnoRedditi);
                        cfpercipiente = percipiente.CodiceFiscale;
                    }
                    StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                    // Rebuilt for each detail with the same registration number, so every record
                    // of one payee shares it.
                    intestarigo("H", azienda.CodiceFiscale, assregistrazioni);
                    // The personal block, including the header-level fields 13 and 14, is written
                    // only with the first detail.
                    if (cont == 1)
                    {
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 1, "CF", percipiente.CodiceFiscale);
                        if (String.IsNullOrEmpty(percipiente.Cognome))
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 2, "AN", percipiente.RagionprineVane);
                        else
                        {
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 2, "AN", percipiente.Cognome);
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 3, "AN", percipiente.Nome);
                        }
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 4, "AN", percipiente.Sesso);
                        if (!String.IsNullOrEmpty(percipiente.DataNascita))
                        {
                            DateTime dt = new DateTime(
                                (Int16)Convert.ToInt16(percipiente.DataNascita.Substring(6)),
                                (Int16)Convert.ToInt16(percipiente.DataNascita.Substring(3, 2)),
                                (Int16)Convert.ToInt16(percipiente.DataNascita.Substring(0, 2)));
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 5, "DT", dt);
                        }
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 6, "AN", percipiente.ComuneNascita);
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 7, "AN", percipiente.ProvinciaNascita);
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 8, "AN", percipiente.ComuneAnnoRedditi);
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 9, "AN", percipiente.ProvAnnoRedditi);
                        // Both the region code (field 10) and the municipality code (field 11)
                        // depend on the first detail's causal being "N"; for any other causal
                        // neither is written.
                        if (item2.Causale == "N")
                        {
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 10, "N2", percipiente.CodiceRegione);
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 11, "AN", percipiente.CodiceComuneRedditi);
                        }
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 12, "AN", percipiente.Indirizzo);
                        // swErede and EventiEccezionali are read from the header item, not the
                        // detail, so every detail of the header would give the same value; only
                        // the first detail sends them.
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 13, "CB", item.swErede);
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 14, "N1", item.EventiEccezionali);
                    }
                    // Detail fields start at 19 here, one higher than in 2013, because the
                    // personal block now runs up to field 14.
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 19, "AN", item2.Causale);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 20, "DA", item2.Anno);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 21, "CB", item2.swAnticipazione);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 22, "VP", item2.AmmontareLordo);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 23, "VP", item2.SommeNonSoggette);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 24, "VP", item2.Codice);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 25, "VP", item2.AltreNonSoggette);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 26, "VP", item2.Imponibile);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 27, "VP", item2.RitenuteAcconto);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 28, "VP", item2.RitenuteImposta);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 29, "VP", item2.RitenuteSospese);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 30, "VP", item2.AddizionaleRegionaleAcconto);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 31, "VP", item2.AddizionaleRegionaleImposta);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 32, "VP", item2.AddizionaleRegionaleSospesa);
                    // Fields 33–35 hold the municipal surcharge amounts, which the 2013 layout
                    // does not have, so every later field is shifted by three more positions.
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 33, "VP", item2.AddizionaleComunaleAcconto);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 34, "VP", item2.AddizionaleComunaleImposta);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 35, "VP", item2.AddizionaleComunaleSospesa);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 36, "VP", item2.ImponibileAnniPrecedenti);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 37, "VP", item2.RitenuteAnniPrecedenti);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 38, "VP", item2.ContributiSoggettoErogante);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 39, "VP", item2.ContributiPercipiente);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 40, "VP", item2.SpeseRimborsate);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 41, "VP", item2.RitenuteRimborsate);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 42, "VP", item2.SommePreFallimento);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 43, "VP", item2.SommeCuratore);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 44, "AN", item2.CausaleAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 45, "CF", item2.CodiceFiscaleAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 46, "VP", item2.ImponibileAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 47, "VP", item2.RitenuteAccontoAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 48, "VP", item2.RitenuteImpostaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 49, "VP", item2.RitenuteSospeseAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 50, "VP", item2.AddizionaleRegionaleAccontoAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 51, "VP", item2.AddizionaleRegionaleImpostaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 52, "VP", item2.AddizionaleRegionaleSospesaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 53, "VP", item2.AddizionaleComunaleAccontoAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 54, "VP", item2.AddizionaleComunaleImpostaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 55, "VP", item2.AddizionaleComunaleSospesaAltro);
                    // Writes one record for each detail; the field numbers end at 55.
                    scrivirecord(file770, recorddati);
                }
                // As in 2013, a header with no details still uses up a registration number.
                assregistrazioni++;
            }
        }

        /// <summary>
        /// Same flow as the 2014 version, but the personal fields use string codes ("A01"…"A22")
        /// while the detail fields are numbered from 1. The heir marker, the exceptional-events
        /// code and the address-for-income fields are placed differently.
        /// </summary>
        private void FileTelematicoLA2015(Aziende azienda, StreamWriter file770)
        {
            ObservableCollection<Latestata770> Modelli770 = new ObservableCollection<Latestata770>();
            ObservableCollection<Ladettaglio770> Modelli770Dettaglio = new ObservableCollection<Ladettaglio770>();
            provider.GetDatiStampaLA(azienda, AnnoRedditi, out Modelli770, out Modelli770Dettaglio);
            ObservableCollection<int?> idestinti = new ObservableCollection<int?>(Modelli770Dettaglio
                .Select(x => x.IdEstinto)
                .Distinct());
            Int32 assregistrazioni = 1;
            foreach (Latestata770 item in Modelli770)
            {
                PercipienteStampa percipiente = null;
                int cont = 0;
                foreach (Ladettaglio770 item2 in Modelli770Dettaglio
                    .Where(x => x.IdTestata == item.Id)
                    .OrderBy(x => x.IdEstinto))
                {
                    if (item2.IdEstinto != null)
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 0, "CF", provider.GetCodiceFiscaleEstinto(item2.IdEstinto));
                    cont++;
                    if (percipiente == null)
                    {
                        percipiente = provider.GetDatiAnagraficiPercipiente(item.IdAnagrafica, AnnoRedditi);
                        cfpercipiente = percipiente.CodiceFiscale;
                    }
                    StringaStampa = "Creazione record di tipo H del volume " + azienda.RagionprineVane + " " + percipiente.RagionprineVane;
                    intestarigo("H", azienda.CodiceFiscale, assregistrazioni);
                    if (cont == 1)
                    {
                        // The field identifier is a string in this block and an integer for the
                        // detail fields below, so infofloppy is called with two different argument
                        // types.
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, "A01", "CF", percipiente.CodiceFiscale);
                        if (String.IsNullOrEmpty(percipiente.Cognome))
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, "A02", "AN", percipiente.RagionprineVane);
                        else
                        {
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, "A02", "AN", percipiente.Cognome);
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, "A03", "AN", percipiente.Nome);
                        }
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, "A04", "AN", percipiente.Sesso);
                        if (!String.IsNullOrEmpty(percipiente.DataNascita))
                        {
                            DateTime dt = new DateTime(
                                (Int16)Convert.ToInt16(percipiente.DataNascita.Substring(6)),
                                (Int16)Convert.ToInt16(percipiente.DataNascita.Substring(3, 2)),
                                (Int16)Convert.ToInt16(percipiente.DataNascita.Substring(0, 2)));
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, "A05", "DT", dt);
                        }
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, "A06", "AN", percipiente.ComuneNascita);
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, "A07", "AN", percipiente.ProvinciaNascita);
                        // 01 is the integer 1, which is the value of cont inside this block, so
                        // A08 and A09 go to the same record as the other personal fields. A08 is
                        // written only when swErede is true.
                        if (item.swErede == true)
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, 01, "A08", "AN", "Z");
                        // If the first detail has an IdEstinto and the header has no
                        // exceptional-events code, A09 gets "8". Otherwise A09 gets
                        // EventiEccezionali as stored, which can still be null when the first
                        // detail has no IdEstinto.
                        if (item2.IdEstinto != null && item.EventiEccezionali == null)
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, 01, "A09", "AN", "8");
                        else
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, 01, "A09", "AN", item.EventiEccezionali);
                        // A20 and A21 are the municipality and province for the income year; here
                        // they follow A09, unlike the earlier layouts where they came right after
                        // the birth place.
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, "A20", "AN", percipiente.ComuneAnnoRedditi);
                        infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, "A21", "AN", percipiente.ProvAnnoRedditi);
                        // Only the municipality code depends on the first detail's causal being
                        // "N"; no region code is written in this layout.
                        if (item2.Causale == "N")
                            infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, "A22", "AN", percipiente.CodiceComuneRedditi);
                    }
                    // The detail numbering restarts at 1 in this layout, separate from the "A"
                    // codes, so field 1 here is the causal rather than the payee's fiscal code.
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 1, "AN", item2.Causale);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 2, "DA", item2.Anno);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 3, "CB", item2.swAnticipazione);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 4, "VP", item2.AmmontareLordo);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 5, "VP", item2.SommeNonSoggette);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 6, "VP", item2.Codice);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 7, "VP", item2.AltreNonSoggette);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 8, "VP", item2.Imponibile);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 9, "VP", item2.RitenuteAcconto);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 10, "VP", item2.RitenuteImposta);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 11, "VP", item2.RitenuteSospese);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 12, "VP", item2.AddizionaleRegionaleAcconto);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 13, "VP", item2.AddizionaleRegionaleImposta);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 14, "VP", item2.AddizionaleRegionaleSospesa);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 15, "VP", item2.AddizionaleComunaleAcconto);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 16, "VP", item2.AddizionaleComunaleImposta);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 17, "VP", item2.AddizionaleComunaleSospesa);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 18, "VP", item2.ImponibileAnniPrecedenti);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 19, "VP", item2.RitenuteAnniPrecedenti);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 20, "VP", item2.ContributiSoggettoErogante);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 21, "VP", item2.ContributiPercipiente);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 22, "VP", item2.SpeseRimborsate);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 23, "VP", item2.RitenuteRimborsate);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 24, "VP", item2.SommePreFallimento);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 25, "VP", item2.SommeCuratore);
                    // The detail numbers jump from 25 to 51, so fields 26 to 50 are never written
                    // by this method.
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 51, "AN", item2.CausaleAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 52, "CF", item2.CodiceFiscaleAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 53, "VP", item2.ImponibileAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 54, "VP", item2.RitenuteAccontoAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 55, "VP", item2.RitenuteImpostaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 56, "VP", item2.RitenuteSospeseAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 57, "VP", item2.AddizionaleRegionaleAccontoAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 58, "VP", item2.AddizionaleRegionaleImpostaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 59, "VP", item2.AddizionaleRegionaleSospesaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 60, "VP", item2.AddizionaleComunaleAccontoAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 61, "VP", item2.AddizionaleComunaleImpostaAltro);
                    infofloppy("AU", azienda.CodiceFiscale, assregistrazioni, cont, 62, "VP", item2.AddizionaleComunaleSospesaAltro);
                    // One record is written for each detail, carrying the detail fields 1–25 and
                    // 51–62, plus the "A" fields on the first detail only.
                    scrivirecord(file770, recorddati);
                }
                // Moves to the next registration number for the next header, even if this one
                // produced no records.
                assregistrazioni++;
            }
        }
    }
}
