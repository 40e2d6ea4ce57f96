/*
 * Builds the employee badge list for one company from employment records with no termination date.
 * A single LINQ query joins each record to the employee's registry data, the company's registry
 * data and the employment variants. Each row is then turned into a Tesserini with formatted
 * address, city, dates, job title and photo path. The method returns the list sorted by surname.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using RapportiLavoro.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;


namespace RapportiLavoro.DataAccess
{
    public class RapportiLavoroProvider
    {
        public ObservableCollection<RapportiLavoro.Model.Tesserini> CaricaDatiTesserini(short idazienda, DateTime? inforzaalladatafiltro, string statofiltro, AziendaAttivita AttivitaAziendaleCorrente)
        {
            // The address-type table is fetched once, before the loop, so each row's address-type
            // code is looked up in memory.
            var TabellaTipiIndirizzi = GestoreTabelle.GetTabelle("DENOMURBAN");
            var listaoutput = new ObservableCollection<Tesserini>();


            // The query is deferred and only runs in the foreach below, so the context has to stay
            // alive until the method returns, which this using declaration ensures.
            using var DNROC = new LibreriaDBContext();
  
            // The variant subquery orders by Decorrenza ascending and takes the first row, so the
            // earliest-dated variant supplies the job title.
            var query = from rapportilavoro in DNROC.rapportilavoro
                        join anagrafica in DNROC.anagrafica on rapportilavoro.IdAnagrafica equals anagrafica.Id
                        where rapportilavoro.IdAzienda == idazienda 
                         && rapportilavoro.DataLicenziamento == null
                        select new
                        {

                            // FirstOrDefault yields null when the company has no linked registry
                            // record, and the loop below reads bridator fields without a null check.
                            AnagraficAazienda = (from aziende in DNROC.aziende
                                                 join anagrafica in DNROC.anagrafica on aziende.IdAnagrafica equals anagrafica.Id
                                                 where aziende.Id == rapportilavoro.IdAzienda
                                                 select new { AziendaNome = anagrafica.RagionprineVane, AziendaCF = anagrafica.CodiceFiscale, AziendaIndirizzo = anagrafica.IndirizzoLegale, TipologiaIndirizzoLegale = anagrafica.TipologiaIndirizzoLegale, NumeroCivicoLegale = anagrafica.NumeroCivicoLegale, AziendaCitta = anagrafica.ComuneLegale, AziendaCittaCAP = anagrafica.CapLegale }).FirstOrDefault(),
                            anagrafica.Cognome,
                            anagrafica.Nome,
                            anagrafica.LuogoNascita,
                            anagrafica.DataNascita,
                            anagrafica.TipologiaIndirizzoLegale,
                            Matricola = rapportilavoro.ProgressivoAssunzione,
                            DatiVarianti = (from rapportilavorovarianti in DNROC.rapportilavorovarianti join qualifiche in DNROC.qualifiche on rapportilavorovarianti.IdQualifica equals qualifiche.Id where rapportilavorovarianti.IdRapportoLavoro == rapportilavoro.Id orderby rapportilavorovarianti.Decorrenza select  new { Qualifica = qualifiche.Descrizione, rapportilavorovarianti.Mansioni }).FirstOrDefault(),


                            rapportilavoro.DataAssunzione,
                            rapportilavoro.ProgressivoAssunzione,
                            rapportilavoro.IdAnagrafica
                        };


            // These are declared outside the loop but reset at the start of each address and city
            // step, so no text carries over between rows.
            var indirizzo = "";
            var citta = "";
            foreach (var record in query)
            {

                var p = new Tesserini
                {
                    AziendaNome = record.AnagraficAazienda.AziendaNome
                };

                indirizzo = string.Empty;
                // The type prefix is added only when the code is nonzero and found in the table;
                // its description is trimmed of trailing spaces and followed by one space.
                if (record.TipologiaIndirizzoLegale.IsNullOrZero() == false)
                {
                    var rec = TabellaTipiIndirizzi.FirstOrDefault(z => z.Valore == record.TipologiaIndirizzoLegale);
                    if (rec != null) indirizzo = rec.Descrizione.TrimEnd() + " ";


                }
                indirizzo += record.AnagraficAazienda.AziendaIndirizzo;
                // The street number is appended with no separator after the street.
                if (string.IsNullOrEmpty(record.AnagraficAazienda.NumeroCivicoLegale) == false) indirizzo += record.AnagraficAazienda.NumeroCivicoLegale;
                p.AziendaIndirizzo = indirizzo;

                citta = string.Empty;
                // If no city matches, citta stays empty and the line becomes the postal code plus
                // a trailing space.
                var c = RicercaComuneProvider.ListaComuni.FirstOrDefault(q => q.Valore == record.AnagraficAazienda.AziendaCitta);
                if (c != null)
                {
                    citta = c.Descrizione;
                    // When the cadastral code does not start with Z, the CodiceAuto is added in
                    // parentheses, e.g. description "X" with CodiceAuto "AB" gives "X(AB)".
                    if (c.CodiceCatastale.Substring(0, 1).ToUpper() != "Z") citta = c.Descrizione + "(" + c.CodiceAuto + ")";
                }


                p.AziendaCitta = record.AnagraficAazienda.AziendaCittaCAP + " " + citta;

                p.AziendaCF = record.AnagraficAazienda.AziendaCF;
                p.Cognome = record.Cognome;
                p.Nome = record.Nome;
                var c1 = RicercaComuneProvider.ListaComuniNascita.FirstOrDefault(q => q.Valore == record.LuogoNascita);
                // Birthplace is left unset when the code is not in the birthplace list.
                if (c1 != null) p.LuogoNascita = c1.Descrizione;


                p.DataNascita = record.DataNascita.Value.ToShortDateString();


                p.Qualifica = record.DatiVarianti.Qualifica;
                // A non-empty Mansioni replaces the qualification description.
                if (string.IsNullOrEmpty(record.DatiVarianti.Mansioni) == false) p.Qualifica = record.DatiVarianti.Mansioni;
                p.DataAssunzione = record.DataAssunzione.ToShortDateString();
                p.Matricola = record.Matricola.ToString();

                // The registry id is zero-padded to eight digits, e.g. 42 gives FD00000042.jpg in
                // the current database's Documenti folder.
                var NomeFile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Documenti\" + InfoGlobali.DatabaseCorrente + @"\FD" + record.IdAnagrafica.ToString("00000000") + ".jpg";
                // File.Exists checks the share once per employee; a missing photo falls back to
                // the shared placeholder image.
                if (System.IO.File.Exists(NomeFile)) p.PercorsoFoto = "file:" + NomeFile; else p.PercorsoFoto = @"file:\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Immagini\vuoto.jpg";


                listaoutput.Add(p);
            }


            // OrderBy is stable, so employees with the same surname keep the order the query
            // returned them in.
            var listaordinata = new ObservableCollection<RapportiLavoro.Model.Tesserini>(listaoutput.OrderBy(z => z.Cognome));
            return listaordinata;
        }
    }
}
