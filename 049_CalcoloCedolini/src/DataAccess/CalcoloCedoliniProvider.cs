/*
 * Loads and saves payslip calculation data through Entity Framework: each method opens its own
 * context in a using block and copies entity rows into CalcoloCedolini model objects with
 * GestioneDB.CopiaProprieta, or the reverse before saving. Loaders build an employee for a month,
 * contract pay items, payslip types, stored payslips and payslip history, while SalvaDati,
 * AggiornaCedoliniEventi, AggiornaScatti and AggiornaSuperminimo write payslips, events and new
 * contract variants. Months are passed packed as year*100+month, so 202403 is March 2024.
 * CaricaDatiCedolino needs the lists CaricaVocipaga fills, and SalvaDati needs the event Ids
 * AggiornaCedoliniEventi writes back. Several methods open WPF message boxes while they run.
 */
using CalcoloCedolini.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
using System.Windows;

namespace CalcoloCedolini.DataAccess
{
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// The constructor replaces this with the first general payroll settings row; if that table
        /// is empty, FirstOrDefault leaves the field null instead of the default instance created
        /// here.
        /// </summary>
        public Dgpaghe DGpaghe = new Dgpaghe();
        /// <summary>
        /// Filled once in the constructor with one entry per tipiincassi row: Id and Descrizione
        /// are copied, and Selezionato comes from swCoordinteCedolino, with a missing flag read as
        /// false.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiIncassi = new ObservableCollection<Tabelle>();
      
        /// <summary>
        /// Each new provider queries the database twice, once for the settings row and once for the
        /// income types, before any of its methods is called.
        /// </summary>
        public CalcoloCedoliniProvider()
        {
            // CaricaDati returns a collection typed by Dgpaghe and dgpaghe, and only its first
            // element is kept.
            this.DGpaghe = GestioneDB.CaricaDati<Dgpaghe, dgpaghe>(new LibreriaDBContext()).FirstOrDefault();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Rows are read while the context is open. The loop builds a plain Tabelle for
                // each row, so the list holds no entity objects once the using block ends.
                foreach (tipiincassi item in context.tipiincassi)
                {
                    Tabelle tabelle = new Tabelle();
                    tabelle.Id = item.Id;
                    tabelle.Descrizione = item.Descrizione;
                    tabelle.Selezionato = ((item.swCoordinteCedolino.HasValue) ? item.swCoordinteCedolino.Value : false);

                    ListaTipiIncassi.Add(tabelle);
                }
            }

        }
        

    }


}

namespace CalcoloCedolini.DataAccess
{
    using CalcoloCedolini.Model;
    using GestioneAnagrafica.DataAccess;
    using Libreria;
    using Libreria.DataContext;
    using Libreria.GestioneTabelle;
    using Libreria.Model;
    using System;
    using System.Collections.ObjectModel;
    using System.Linq;
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// Builds one company's activities as models. Each one carries its work site address, the
        /// bodies linked to it (with any construction fund, that fund's contribution and minimum
        /// rows, and the single-contact rows) and its bilateral body. Only azienda.Id is read from
        /// the argument, and the collection comes back empty when the company has no activity rows.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(GestioneAnagrafica.Model.Aziende azienda)
        {
            ObservableCollection<Aziendeattivita> Elenco = new ObservableCollection<Aziendeattivita>();
            // Static municipality list from RicercaComuneProvider. It is used below to turn the
            // site's ComuneLegale cadastral code into a province and a locality description.
            var ComuniNascita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
            Elenco.Clear();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {

                // One query projects each activity with bridator site data, linked bodies and bilateral
                // body. Materialising it with ToList before the loop keeps all later reads off the
                // open context.
                var Lista = (from aziendeattivita in BRIRAFEN.aziendeattivita
                             where aziendeattivita.IdAziende == azienda.Id
                             select new
                             {
                                 aziendeattivita,
                                 datisedi = (from aziendesedi in BRIRAFEN.aziendesedi
                                             join anagrafica in BRIRAFEN.anagrafica on aziendesedi.IdAnagrafica equals anagrafica.Id
                                             where aziendesedi.Id == aziendeattivita.IdSede
                                             select new { aziendesedi.GiornoPatrono, aziendesedi.anagrafica }).FirstOrDefault(),
                                 aziendeattivitaenti = (from aziendeattivitaenti in aziendeattivita.aziendeattivitaenti
                                                        select new { aziendeattivitaenti.aziendeenti, aziendeattivitaenti.aziendeenti.casseedili, aziendeattivitaenti.aziendeenti.casseedili.casseedilicontributi }).ToList(),
                                 entibilaterali = aziendeattivita.entibilaterali
                             }).ToList();

                // Each projected row becomes one Aziendeattivita model, in query order.
                foreach (var item in Lista)
                {
                    Aziendeattivita aa = new Aziendeattivita();
                    // The activity's own columns are copied first. The fields set afterwards
                    // override or add to what was copied.
                    GestioneDB.CopiaProprieta(item.aziendeattivita, aa);
                    // The patron-saint day is taken from the site only when the site has one;
                    // otherwise the copied value stays.
                    if (item.datisedi!=null && item.datisedi.GiornoPatrono.HasValue)
                    {
                        aa.GiornoPatrono = item.datisedi.GiornoPatrono;
                    }
                    // The municipality is looked up by CodiceCatastale. When no entry matches,
                    // ProvinciaSede and LocalitaSedeLavoro keep whatever was copied.
                    if (item.datisedi != null && item.datisedi.anagrafica.ComuneLegale != null)
                    {
                        var Comune = ComuniNascita.FirstOrDefault(a => a.CodiceCatastale == item.datisedi.anagrafica.ComuneLegale);
                        if (Comune != null)
                        {
                            aa.ProvinciaSede = Comune.IdProvincia;
                            aa.LocalitaSedeLavoro = GestioneAnagrafica.Varie.DescrizioneComune(item.datisedi.anagrafica.ComuneLegale);
                        }
                    }
                    // The work address starts as the site's legal address. When a street-type code
                    // is present, it is rebuilt from the DENOMURBAN table: with prefix description
                    // P, street S and number 12 the result is "P S 12", with the prefix trimmed at
                    // its end and single spaces between the parts.
                    if (item.datisedi != null)
                    {
                        if (item.datisedi.anagrafica.IndirizzoLegale != null)
                        {
                            aa.IndirizzoSedeLavoro = item.datisedi.anagrafica.IndirizzoLegale;
                        }
                        if (!item.datisedi.anagrafica.TipologiaIndirizzoLegale.IsNullOrZero())
                        {
                            // GetTabelle returns the code table entries. Codice is a string, so
                            // the numeric type code is compared through ToString.
                            var tabelledenomurban = GestoreTabelle.GetTabelle("DENOMURBAN");
                            var Prefisso = tabelledenomurban.FirstOrDefault(a => a.Codice == item.datisedi.anagrafica.TipologiaIndirizzoLegale.ToString());
                            if (Prefisso != null) aa.IndirizzoSedeLavoro = Prefisso.Descrizione.TrimEnd() + " ";
                            aa.IndirizzoSedeLavoro += item.datisedi.anagrafica.IndirizzoLegale;

                            // The house number is appended only when it is not empty, so an
                            // address without one ends at the street name.
                            if (!string.IsNullOrEmpty(item.datisedi.anagrafica.NumeroCivicoLegale)) aa.IndirizzoSedeLavoro += " " + item.datisedi.anagrafica.NumeroCivicoLegale;
                        }
                    }
                    // ListaEnti is created even when the activity has no linked bodies, so callers
                    // get an empty collection rather than null.
                    aa.ListaEnti = new ObservableCollection<Model.Aziendeenti>();
                    foreach (var ente in item.aziendeattivitaenti)
                    {
                        Aziendeenti ae = new Aziendeenti();
                        GestioneDB.CopiaProprieta(ente.aziendeenti, ae);
                        // CassaEdile stays null for bodies with no construction fund. When a fund
                        // is present, both its contribution rows and its minimum rows are copied
                        // into fresh collections.
                        if (ente.aziendeenti.casseedili != null)
                        {
                            ae.CassaEdile = new Casseedili();
                            GestioneDB.CopiaProprieta(ente.aziendeenti.casseedili, ae.CassaEdile);
                            ae.CassaEdile.Contributi = new ObservableCollection<Casseedilicontributi>();
                            foreach (var contributi in ente.aziendeenti.casseedili.casseedilicontributi)
                            {
                                var c = new Model.Casseedilicontributi();
                                GestioneDB.CopiaProprieta(contributi, c);
                                ae.CassaEdile.Contributi.Add(c);
                            }
                            ae.CassaEdile.Minimi = new ObservableCollection<Casseediliminimi>();
                            foreach (var minimi in ente.aziendeenti.casseedili.casseediliminimi)
                            {
                                var mi = new Model.Casseediliminimi();
                                GestioneDB.CopiaProprieta(minimi, mi);
                                ae.CassaEdile.Minimi.Add(mi);
                            }
                        }
                        // Single-contact rows are copied for every body, whether or not it has a
                        // construction fund.
                        ae.ListaAziendeEntiReferenteUnico = new ObservableCollection<Aziendeentireferenteunico>();
                        foreach (var referenteunico in ente.aziendeenti.aziendeentireferenteunico)
                        {
                            var re = new Model.Aziendeentireferenteunico();
                            GestioneDB.CopiaProprieta(referenteunico, re);
                            ae.ListaAziendeEntiReferenteUnico.Add(re);

                        }
                        aa.ListaEnti.Add(ae);
                    }

                    // EnteBilaterale stays null when the activity has no bilateral body.
                    if (item.entibilaterali!=null)
                    {
                        aa.EnteBilaterale = new Model.Entibilaterali();
                        GestioneDB.CopiaProprieta(item.entibilaterali, aa.EnteBilaterale);
                    }
                    Elenco.Add(aa);
                }

            }
            return Elenco;
        }


    }

}

namespace CalcoloCedolini.DataAccess
{
    using CalcoloCedolini.Model;
    using Controlli;
    using Libreria;
    using Libreria.DataContext;
    using Libreria.Model;
    using Microsoft.EntityFrameworkCore;
    using System;
    using System.Collections.ObjectModel;
    using System.Linq;
    using System.Windows.Interop;
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// Returns every payslip type stored for the competence month. First it makes sure that a
        /// type with Tipo "O" exists whose fiscal month, certification month and calendar flag
        /// match the values derived from criteriocassa and swcalendariosfasato. If none matches,
        /// one is created and saved before the result list is built.
        /// </summary>
        public ObservableCollection<CalcoloCedolini.Model.Cedolinitipi> CaricaCedolinitipi(int mese, int anno, string criteriocassa, bool? swcalendariosfasato)
        {
            // Packs the month: mese 3 and anno 2024 give 202403.
            int mesecompetenza = anno * 100 + mese;
            ObservableCollection<CalcoloCedolini.Model.Cedolinitipi> cedolinitipicollection = new ObservableCollection<CalcoloCedolini.Model.Cedolinitipi>();
            cedolinitipicollection.Clear();

            using (LibreriaDBContext cedolinitipidata = new LibreriaDBContext())
            {

                // The next month rolls over the year: 202412 gives 202501, and 202403 gives
                // 202404.
                var meseSuccessivo = mese + 1;
                var annoSuccessivo = anno;
                if (meseSuccessivo > 12)
                {
                    meseSuccessivo = 1;
                    annoSuccessivo++;
                }
                int mesesuccessivo = annoSuccessivo * 100 + meseSuccessivo;

                var mesecertificazione = 0;
                var mesefiscale = 0;
                // criteriocassa "C" moves both the fiscal and the certification month to the next
                // month. "N" moves only the fiscal month, and any other value keeps both on the
                // competence month. For 202403 with "N", the fiscal month is 202404 and the
                // certification month is 202403.
                if (criteriocassa == "C" || criteriocassa == "N")
                    mesefiscale = mesesuccessivo; else
                    mesefiscale = mesecompetenza;

                if (criteriocassa == "C")
                    mesecertificazione = mesesuccessivo;
                else
                    mesecertificazione = mesecompetenza;

                // All types of the month are loaded into memory once, so the match test and the
                // final copy both work on the same list.
                var cedolinitipicollectiondata = new ObservableCollection<Libreria.Model.cedolinitipi>(cedolinitipidata.cedolinitipi.Where(x => x.MeseCompetenza == mesecompetenza));

                // The calendar flag matches when both values are true, or when both are false or
                // null; null and false count as the same value on either side.
                if (cedolinitipicollectiondata.Count(x => x.MeseCertificazione == mesecertificazione && x.MeseFiscale == mesefiscale && ((x.swCalendarioSfasato == true && swcalendariosfasato == true) ||
                    ((x.swCalendarioSfasato == false || x.swCalendarioSfasato == null) && (swcalendariosfasato == false || swcalendariosfasato == null)))) == 0)
                {
                    var cedolinitipodata = new Libreria.Model.cedolinitipi();
                    // The new type is described by the month name in upper case, as returned by
                    // InfoGlobali.DescrizioneMese.
                    cedolinitipodata.Descrizione = InfoGlobali.DescrizioneMese(mese, anno).ToUpper();
                    cedolinitipodata.MeseCompetenza = mesecompetenza;
                    cedolinitipodata.MeseFiscale = mesefiscale;
                    cedolinitipodata.MeseCertificazione = mesecertificazione;
                    cedolinitipodata.Tipo = "O";
                    cedolinitipodata.swCalendarioSfasato = swcalendariosfasato;
                    cedolinitipidata.Add(cedolinitipodata);
                    // The type is saved immediately so the row gets its key. It is then appended
                    // to the in-memory list so the caller sees it in the result.
                    GestioneDB.Salvadati(cedolinitipidata);
                    cedolinitipicollectiondata.Add(cedolinitipodata);
                }
                // Each entity is copied into a model object, so the result holds models rather
                // than tracked entities.
                foreach (var cedolinitipodata in cedolinitipicollectiondata)
                {
                    var cedolinitipo = new CalcoloCedolini.Model.Cedolinitipi();
                    GestioneDB.CopiaProprieta(cedolinitipodata, cedolinitipo);
                    cedolinitipicollection.Add(cedolinitipo);
                }
            }
            return cedolinitipicollection;
        }

    }

}

namespace CalcoloCedolini.DataAccess
{
    using System;
    using System.Collections.ObjectModel;
    using System.Linq;
    using GestioneAnagrafica.Model;
    using Libreria;
    using Libreria.DataContext;
    using Libreria.Model;
    using Presenze.Model;
    using System.Windows;
    using StampaMalattie.Model;
    using CalcoloCedolini.Model;
    using StampaMalattieEdili.Model;
    using Dipendenti = CalcoloCedolini.Model.Dipendenti;
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// Builds the Dipendenti model for one contract variant and month from a single projected
        /// query. The query covers the variant, its employment relationship, personal data, bank
        /// accounts, address history, deductible charges, qualification, level, cost centre and
        /// INAIL position. The variant must exist: with an unknown id the projection is null and
        /// the first property read throws. Through the planned-end-date handling below, this method
        /// can also prompt the user and write to the database.
        /// </summary>
        private Dipendenti PrendiDatiDipendente(int idrapportolavorovarianti,
                                                int mese,
                                                int anno)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The projection names the navigation collections that are read below, so
                // accounts, address history, charges, contribution rows, qualification bodies,
                // agricultural days and INAIL years are loaded with it.
                var DatiDipendente =
                    (
                    from rapportilavorovarianti in DNROC.rapportilavorovarianti
                    join rapportilavoro in DNROC.rapportilavoro on rapportilavorovarianti.IdRapportoLavoro equals rapportilavoro.Id
                    where rapportilavorovarianti.Id == idrapportolavorovarianti
                    select new
                    {
                        Id = rapportilavorovarianti.Id,
                        IdRapportoLavoro = rapportilavorovarianti.IdRapportoLavoro,
                        giorniagricoli = rapportilavorovarianti.giorniagricoli,
                        rapportilavoro = new
                        {
                            TipoLavoratoreStatisticoUniemens = rapportilavoro.TipoLavoratoreStatisticoUniemens,
                            ProgressivoAssunzione = rapportilavoro.ProgressivoAssunzione,
                            DataAssunzione = rapportilavoro.DataAssunzione,
                            DataLicenziamento = rapportilavoro.DataLicenziamento,
                            DataTerminePrevista = rapportilavoro.DataTerminePrevista,
                            TipoPresenze = rapportilavoro.TipoPresenze,
                            TipoLicenziamentoUniemens = rapportilavoro.TipoLicenziamentoUniemens,
                            datianagrafici = new
                            {
                                anagrafica = rapportilavoro.anagrafica,
                                conticorrenti = rapportilavoro.anagrafica.conticorrenti,
                                anagraficastorico = rapportilavoro.anagrafica.anagraficastorico,
                                anagraficaoneri=rapportilavoro.anagrafica.anagraficaoneri
                            }
                        },
                        datiqualifica = new
                        {
                            qualifiche =rapportilavorovarianti.qualifiche,
                            qualifichecontributi =rapportilavorovarianti.qualifiche.qualifichecontributi,
                            qualificheenti =rapportilavorovarianti.qualifiche.qualificheenti
                        },
                        livelli=rapportilavorovarianti.livelli,
                        centricosto=rapportilavorovarianti.centricosto,
                        aziendeinailposizioni=(from aziendeinailposizioni in DNROC.aziendeinailposizioni
                                              where aziendeinailposizioni.Id==rapportilavorovarianti.IdPosizioneInail
                                              select new
                                              {
                                                  Numero=aziendeinailposizioni.Numero,
                                                  aziendeinailposizionianno=aziendeinailposizioni.aziendeinailposizionianno
                                              }).FirstOrDefault()
                    }
                    ).FirstOrDefault();
                // DateMese gives the first and last day of the month. DataInizio selects the
                // qualification contribution row, and both dates bound the death check at the end.
                DateTime DataInizio;
                DateTime DataFine;
                InfoGlobali.DateMese(mese, anno, out DataInizio, out DataFine);


                Dipendenti Dipendente = new Dipendenti();
                Dipendente.IdRapportolavoroVarianti = DatiDipendente.Id;
                Dipendente.IdRapportoLavoro = DatiDipendente.IdRapportoLavoro;
                Dipendente.TipoLavoratoreStatisticoUniemens = DatiDipendente.rapportilavoro.TipoLavoratoreStatisticoUniemens;
                Dipendente.Nome =
                    DatiDipendente.rapportilavoro.datianagrafici.anagrafica.RagionprineVane;
                Dipendente.Matricola =
                    DatiDipendente.rapportilavoro.ProgressivoAssunzione;
                Dipendente.DataNascita =
                    DatiDipendente.rapportilavoro.datianagrafici.anagrafica.DataNascita;
                Dipendente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                GestioneDB.CopiaProprieta(DatiDipendente.rapportilavoro.datianagrafici.anagrafica,
                    Dipendente.Anagrafica);
                // Only the first current account supplies the IBAN; with no account, Iban keeps
                // its default.
                if(DatiDipendente.rapportilavoro.datianagrafici.anagrafica.conticorrenti!=null &&
                    DatiDipendente.rapportilavoro.datianagrafici.anagrafica.conticorrenti.Count()>0)
                  Dipendente.Iban = DatiDipendente.rapportilavoro.datianagrafici.anagrafica.conticorrenti.FirstOrDefault().Iban;

                // Each address history row becomes a separate model object in Domicili.
                Dipendente.Domicili = new ObservableCollection<Anagraficastorico>();
                foreach (Libreria.Model.anagraficastorico as_ in DatiDipendente.rapportilavoro.datianagrafici.anagrafica.anagraficastorico)
                {
                    GestioneAnagrafica.Model.Anagraficastorico Temp_ = new GestioneAnagrafica.Model.Anagraficastorico();
                    GestioneDB.CopiaProprieta(as_, Temp_);
                    Dipendente.Domicili.Add(Temp_);
                }
                Dipendente.DataAssunzione =
                    DatiDipendente.rapportilavoro.DataAssunzione;
                Dipendente.DataLicenziamento =
                    DatiDipendente.rapportilavoro.DataLicenziamento;




                // When the planned end date falls in this month, the dismissal date is normally
                // set to it and written to the relationship through AggiornaDataTerminePrevista,
                // even when no dismissal date is stored. Only when a different dismissal date is
                // already stored does the user get a Yes/No prompt. Answering No keeps the stored
                // date and writes nothing.
                if (!FunzioniNumeriche.IsNullOrZero(DatiDipendente.rapportilavoro.DataTerminePrevista))
                {
                    if(DatiDipendente.rapportilavoro.DataTerminePrevista.Value.Month==mese &&
                        DatiDipendente.rapportilavoro.DataTerminePrevista.Value.Year==anno)
                    {
                        bool swCambiaData = true;
                        if (!FunzioniNumeriche.IsNullOrZero(DatiDipendente.rapportilavoro.DataLicenziamento) &&
                            DatiDipendente.rapportilavoro.DataLicenziamento != DatiDipendente.rapportilavoro.DataTerminePrevista)
                        {
                            // The default result is Yes, so confirming the dialog without choosing
                            // accepts the planned date.
                            if (MessageBox.Show("La data di licenziamento(" + DatiDipendente.rapportilavoro.DataLicenziamento.Value.ToShortDateString() + ")" + Environment.NewLine
                                + "differisce da quella presunta (" + DatiDipendente.rapportilavoro.DataTerminePrevista.Value.ToShortDateString() + ")." + Environment.NewLine
                                + "La cambio?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                                swCambiaData = false;
                        }

                        Dipendente.DataLicenziamento = DatiDipendente.rapportilavoro.DataLicenziamento;
                        if (swCambiaData)
                        {
                            Dipendente.DataLicenziamento = DatiDipendente.rapportilavoro.DataTerminePrevista;
                            AggiornaDataTerminePrevista(Dipendente.IdRapportoLavoro,
                                Dipendente.DataLicenziamento.Value);
                        }
                    }
                }

                // The contract, leave and permit holders are only created empty here; this method
                // does not fill them.
                Dipendente.Contratto = new Contratti();
                Dipendente.ContrattiFerie = new Contrattiferie();
                Dipendente.ContrattiPermessi = new Contrattiferie();
                Dipendente.Qualifica = new Qualifiche();
                Dipendente.Qualifica.Contributi = new Qualifichecontributi();
                Dipendente.Qualifica.Enti = new ObservableCollection<Qualificheenti>();
                GestioneDB.CopiaProprieta(DatiDipendente.datiqualifica.qualifiche,
                    Dipendente.Qualifica);
                // Picks the contribution row with the latest Decorrenza not after the month's
                // first day. With rows dated 2023-01-01 and 2024-07-01 and the month March 2024,
                // the 2023 row is used. If no row is that early, Contributi stays the empty object
                // created above.
                if (DatiDipendente.datiqualifica.qualifichecontributi
                    .Where(x => x.Decorrenza <= DataInizio).Count() > 0)
                    GestioneDB.CopiaProprieta(DatiDipendente.datiqualifica.qualifichecontributi
                        .Where(x => x.Decorrenza <= DataInizio)
                        .OrderBy(o => o.Decorrenza).Last(), Dipendente.Qualifica.Contributi);
                // Every body of the qualification is copied, with no date filter.
                foreach (Libreria.Model.qualificheenti as_ in DatiDipendente.datiqualifica.qualificheenti)
                {
                    Qualificheenti Temp_ = new Qualificheenti();
                    GestioneDB.CopiaProprieta(as_, Temp_);
                    Dipendente.Qualifica.Enti.Add(Temp_);
                }
                // The level code and the cost-centre description are set only when the variant
                // links to them.
                if (DatiDipendente.livelli != null)
                    Dipendente.Livello = DatiDipendente.livelli.Codice;
                if (DatiDipendente.centricosto!=null)
                  Dipendente.DescrizioneCentroCosto = DatiDipendente.centricosto.Descrizione;

                // Empty containers for the relationship, variant, pay elements, earlier
                // relationships, bodies, annual data and events. This method does not fill them.
                Dipendente.RapportoLavoro = new Rapportilavoro();
                Dipendente.Rapportolavorovarianti = new Rapportilavorovarianti();
                Dipendente.ListaElementiretributivi = new ObservableCollection<Rapportipelrelixlementiretributivi>();
                Dipendente.ListaRapportiprecedenti = new ObservableCollection<Rapportilavoroprecedenti>();
                Dipendente.ListaEnti = new ObservableCollection<Rapportipelrelixnti>();
                Dipendente.Datiannuali = new Rapportilavorodatiannuali();
                Dipendente.DatiannualiEstero = new Rapportilavorodatiannuali();
                Dipendente.ListaCedolinieventi = new ObservableCollection<Cedolinieventi>();
                if (DatiDipendente.aziendeinailposizioni != null)
                {
                    // The INAIL position number is zero-padded to eight digits, so 1234 becomes
                    // "00001234".
                    if (DatiDipendente.aziendeinailposizioni.Numero != null)
                        Dipendente.PosizioneInail = DatiDipendente.aziendeinailposizioni.Numero.Value.ToString("00000000");
                    if (DatiDipendente.aziendeinailposizioni.aziendeinailposizionianno.Count() > 0)
                    {
                        // Uses the INAIL rate of the latest year not after anno, so a year without
                        // its own row falls back to the last earlier one.
                        var aziendeinailposizionianno =
                            DatiDipendente.aziendeinailposizioni.aziendeinailposizionianno
                            .Where(x => x.Anno <= anno)
                                .OrderByDescending(o=>o.Anno).FirstOrDefault();
                        // The rate is reduced by AgevolazionePerc and then by RiduzioneL1472013,
                        // each applied as a percentage of the running value. For example, rate 10
                        // with 20 and 10 gives 10*80/100 = 8, then 8*90/100 = 7.2. A null or zero
                        // rate leaves TassoInail untouched.
                        if (aziendeinailposizionianno != null && aziendeinailposizionianno.Tasso != null && aziendeinailposizionianno.Tasso != 0)
                        {
                            Dipendente.TassoInail = aziendeinailposizionianno.Tasso.Value;
                            if (!FunzioniNumeriche.IsNullOrZero(aziendeinailposizionianno.Tasso))
                            {
                                if (!FunzioniNumeriche.IsNullOrZero(aziendeinailposizionianno.AgevolazionePerc))
                                    Dipendente.TassoInail = Dipendente.TassoInail * (100 - aziendeinailposizionianno.AgevolazionePerc.Value) / 100;
                                if (!FunzioniNumeriche.IsNullOrZero(aziendeinailposizionianno.RiduzioneL1472013))
                                    Dipendente.TassoInail = Dipendente.TassoInail * (100 - aziendeinailposizionianno.RiduzioneL1472013.Value) / 100;

                            }
                        }

                    }
                }

                // DetrazioneOneri adds up the deduction of every charge with a non-zero spend. It
                // uses the stored AmmontareDetrazione when that is non-zero, and otherwise 19% of
                // the spend, rounded to two decimals with Math.Round's default midpoint-to-even
                // rule. A spend of 1234.56 with no stored amount gives 234.5664, rounded to
                // 234.57.
                Dipendente.DetrazioneOneri = 0;
                foreach (var anagraficaoneri in DatiDipendente.rapportilavoro.datianagrafici.anagrafica.anagraficaoneri)
                {
                    if (anagraficaoneri.ImportoSpesa != null && anagraficaoneri.ImportoSpesa != 0)
                    {
                        if (anagraficaoneri.AmmontareDetrazione != null && anagraficaoneri.AmmontareDetrazione != 0)
                            Dipendente.DetrazioneOneri += anagraficaoneri.AmmontareDetrazione.Value;
                        else
                            Dipendente.DetrazioneOneri += Math.Round((decimal)anagraficaoneri.ImportoSpesa.Value * 19 / 100, 2);
                    }
                }

                // DMAG agricultural days come from the row for this year and month; without such a
                // row, FAgricoliGiorniDmag keeps its default.
                if(DatiDipendente.giorniagricoli != null)
                  if (DatiDipendente.giorniagricoli.Where(z => z.Anno == anno && z.Mese == mese).Count() > 0)
                    Dipendente.FAgricoliGiorniDmag = DatiDipendente.giorniagricoli.Where(z => z.Anno == anno && z.Mese == mese).FirstOrDefault().GiorniDmag;

                Dipendente.TipoPresenze = DatiDipendente.rapportilavoro.TipoPresenze;

                // swDeceduto is set when the stored dismissal date lies inside the month and the
                // Uniemens termination type is "4". The check reads the date loaded at the start,
                // not a date written above from the planned end.
                if (!FunzioniNumeriche.IsNullOrZero(DatiDipendente.rapportilavoro.DataLicenziamento) &&
                    DatiDipendente.rapportilavoro.TipoLicenziamentoUniemens == "4" &&
                    DatiDipendente.rapportilavoro.DataLicenziamento >=DataInizio &&
                    DatiDipendente.rapportilavoro.DataLicenziamento <=DataFine)
                {
                    Dipendente.swDeceduto = true;
                }

                return Dipendente;
            }
        }
    }
}

namespace CalcoloCedolini.DataAccess
{
    using CalcoloCedolini.Model;
    using Libreria;
    using Libreria.Model;
    using System;
    using System.Linq;
    using Libreria.DataContext;
    using System.Collections.ObjectModel;
    using static Libreria.FunzioniNumeriche;
    using Microsoft.EntityFrameworkCore;
    public partial class CalcoloCedoliniProvider
    {
        #region Caricamento Dati Dipendente

        /// <summary>
        /// Loads the employee of a stored payslip for a month; First throws when no payslip has
        /// idcedolino. When the activity groups payslips, it also builds one clipped date range per
        /// employment period of the same person at that company and activity, and adds up the
        /// periods' ImportoExtra.
        /// </summary>
        public CalcoloCedolini.Model.Dipendenti CaricaDipendente(int idcedolino, int mese, int anno, Model.Aziendeattivita Taziendeattivita)
        {
            using (var ctX = new LibreriaDBContext())
            {
                var cedolino = ctX.cedolini.First(x => x.Id == idcedolino);
                // The relationship is included because its IdAzienda and IdAnagrafica drive the
                // period query below.
                var item = ctX.rapportilavorovarianti.Include("rapportilavoro").Where(Trlv => Trlv.Id == cedolino.IdRapportoLavoroVarianti).FirstOrDefault();
                Dipendenti dipendente = PrendiDatiDipendente(item.Id, mese, anno);

                #region Caricamento Date Inizio Fine

                // Without grouping, only the base employee data is returned.
                if (Taziendeattivita.swRaggruppamentoCedolini == true)
                {
                    dipendente.RapportiPelreLixxtraDate = new ObservableCollection<RapportiPelreLixxtraDate>();
                    InfoGlobali.DateMese(mese, anno, out DateTime datainizio, out DateTime datafine);

                    // Every employment period of the same person at the same company and activity
                    // is collected, skipping rows with status "S". A period qualifies if it starts
                    // inside the month, or starts before bridator end and has no termination date or
                    // one not earlier than the first day.
                    var resultList = (from TRLV in ctX.rapportilavorovarianti
                                      join TRL in ctX.rapportilavoro on TRLV.IdRapportoLavoro equals TRL.Id 
                                      where TRL.IdAzienda == item.rapportilavoro.IdAzienda
                                      && TRL.IdAnagrafica == item.rapportilavoro.IdAnagrafica
                                      && TRL.Stato != "S"
                                      && (TRL.DataAssunzione >= datainizio && TRL.DataAssunzione <= datafine || TRL.DataAssunzione <= datafine && (TRL.DataLicenziamento == null || TRL.DataLicenziamento >= datainizio))
                                      && TRLV.IdAziendeAttivita == Taziendeattivita.Id
                                      select new { DataInizio = TRL.DataAssunzione, DataFine = TRL.DataLicenziamento, DataTerminePrevista = TRL.DataTerminePrevista,ImportoExtra = TRL.ImportoExtra }).ToList();


                    foreach(var r in resultList)
                    {
                        RapportiPelreLixxtraDate rapportiPelreLixxtraDate = new RapportiPelreLixxtraDate();
                        rapportiPelreLixxtraDate.DataInizio = r.DataInizio;
                        // DataFine starts as the hire date, then takes the planned end if there is
                        // one, then the dismissal date if there is one, so a dismissal date wins
                        // over a planned end.
                        rapportiPelreLixxtraDate.DataFine = r.DataInizio;

                        // Periods hired before the month are clipped to bridator first day.
                        if (r.DataInizio < datainizio)
                            rapportiPelreLixxtraDate.DataInizio = datainizio;

                        if (!IsNullOrZero(r.DataTerminePrevista))
                            rapportiPelreLixxtraDate.DataFine = r.DataTerminePrevista.Value;
                        
                        if (!IsNullOrZero(r.DataFine))
                            rapportiPelreLixxtraDate.DataFine = r.DataFine.Value;

                        // Ends past the month are clipped to bridator last day. Example: hired
                        // mid-month, planned end next month, no termination date, gives a span
                        // from the hire date to the month's last day.
                        if (rapportiPelreLixxtraDate.DataFine > datafine)
                            rapportiPelreLixxtraDate.DataFine = datafine;
                        
                        dipendente.RapportiPelreLixxtraDate.Add(rapportiPelreLixxtraDate);


                        // AggiungiValore ignores a null amount and treats a null total as 0 when
                        // adding: null + 50 gives 50, and 50 + null stays 50.
                        dipendente.ImportoExtra = AggiungiValore(dipendente.ImportoExtra, r.ImportoExtra);
                    }
                }

                return dipendente;

                #endregion
            }
        }
        /// <summary>
        /// Reloads the employee for another month from the variant stored in the given model. The
        /// caller's extra date ranges and ImportoExtra are carried over rather than recomputed.
        /// When the caller has no ranges, RapportiPelreLixxtraDate stays as PrendiDatiDipendente
        /// left it.
        /// </summary>
        public CalcoloCedolini.Model.Dipendenti CaricaDipendente(Dipendenti dipendente, int mese, int anno)
        {
            using (var ctX = new LibreriaDBContext())
            {
                // If IdRapportolavoroVarianti has no row, item is null and the next line throws.
                var item = ctX.rapportilavorovarianti.Where(Trlv => Trlv.Id == dipendente.IdRapportolavoroVarianti).FirstOrDefault();
                Dipendenti dipendenteOut = PrendiDatiDipendente(item.Id, mese, anno);

                #region Caricamento Date Inizio Fine

                if (dipendente.RapportiPelreLixxtraDate != null)
                {
                    dipendenteOut.RapportiPelreLixxtraDate = new ObservableCollection<RapportiPelreLixxtraDate>();

                    foreach (var rle in dipendente.RapportiPelreLixxtraDate)
                    {
                        // Istanzio nuova riga, in questo modo tengo in memoria i valori della riga sulla classe del dipendente.
                        RapportiPelreLixxtraDate rtmp = new RapportiPelreLixxtraDate();
                        GestioneDB.CopiaProprieta(rle, rtmp);

                        dipendenteOut.RapportiPelreLixxtraDate.Add(rtmp);
                    }
                }
                dipendenteOut.ImportoExtra = dipendente.ImportoExtra;

                return dipendenteOut;

                #endregion
            }
        }
        /// <summary>
        /// Reloads the employee for a month and sets the weekly hours. OreSettimanali takes the
        /// contract's hours, replaced by the variant's OreSettimanali when set. The effective hours
        /// start from that value and are replaced by a non-zero OrePartTime. A contract of 40
        /// hours, no variant hours and part-time 20 give 40 and 20.
        /// </summary>
        public CalcoloCedolini.Model.Dipendenti CaricaDipendenteEsterno(Dipendenti dipendente, int mese, int anno)
        {
            using (var ctX = new LibreriaDBContext())
            {
                var item = ctX.rapportilavorovarianti.Where(Trlv => Trlv.Id == dipendente.IdRapportolavoroVarianti).FirstOrDefault();
                Dipendenti dipendenteOut = PrendiDatiDipendente(item.Id, mese, anno);

                dipendenteOut.OreSettimanali = item.contratti.OreSettimanali.ToDecimal();
                if (item.OreSettimanali != null) dipendenteOut.OreSettimanali = (decimal)item.OreSettimanali;

                dipendenteOut.OreSettimanaliEffettive = dipendenteOut.OreSettimanali;
                
                if(!IsNullOrZero(item.OrePartTime))
                    dipendenteOut.OreSettimanaliEffettive = (decimal)item.OrePartTime;

                return dipendenteOut;
            }
        }

        #endregion

        #region Salva Dati

        /// <summary>
        /// Inserts the type when its Id is 0 and otherwise updates the stored row. Only the
        /// description, the three months, the two flags and Tipo are copied; any other column, such
        /// as swCalendarioSfasato, is left unchanged. An Id with no row leaves item null, and the
        /// assignments below then throw.
        /// </summary>
        internal void AggiornaCedolinitipi(Model.Cedolinitipi CedolinitipiCorrente)
        {
            using (var ctX = new LibreriaDBContext())
            {
                cedolinitipi item = null;
                if (CedolinitipiCorrente.Id == 0)
                {
                    item = new cedolinitipi();
                    ctX.Add(item);
                }
                else
                    item = ctX.cedolinitipi.FirstOrDefault(x => x.Id == CedolinitipiCorrente.Id);

                item.Descrizione = CedolinitipiCorrente.Descrizione;
                item.MeseCompetenza = CedolinitipiCorrente.MeseCompetenza;
                item.MeseFiscale = CedolinitipiCorrente.MeseFiscale;
                item.MeseCertificazione = CedolinitipiCorrente.MeseCertificazione;

                item.swAddizionali = CedolinitipiCorrente.swAddizionali;
                item.swRatei = CedolinitipiCorrente.swRatei;

                item.Tipo = CedolinitipiCorrente.Tipo;


                GestioneDB.Salvadati(ctX);

                // After saving, the Id stored on the row is written back to the caller's object,
                // so a newly inserted type gets bridator generated key.
                CedolinitipiCorrente.Id = item.Id;
            }
        }
        /// <summary>
        /// Deletes the type with the model's Id. An Id with no row is ignored, and nothing is
        /// saved.
        /// </summary>
        internal void CancellaCedolinitipi(Model.Cedolinitipi CedolinitipiCorrente)
        {
            using (var ctX = new LibreriaDBContext())
            {
                //Delete
                cedolinitipi disponibile = ctX.cedolinitipi.FirstOrDefault(x => x.Id == CedolinitipiCorrente.Id);

                if (disponibile != null)
                {
                    ctX.Remove(disponibile);
                    GestioneDB.Salvadati(ctX);
                }
            }
        }

        #endregion
    }
}

namespace CalcoloCedolini.DataAccess
{
    using CalcoloCedolini.Model;
    using Libreria;
    using Libreria.DataContext;
    using System;
    using System.Collections.ObjectModel;
    using System.Linq;
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// Returns the activity, payslip type and contract variant ids of a payslip through one
        /// joined query; First throws when the payslip or its variant is missing.
        /// </summary>
        internal void RicavaDatiDaId(int idcedolino, out int idattivita, out int idcedolinitipi, out int idvariante)
        {
            using (LibreriaDBContext c = new LibreriaDBContext())
            {
                var v = (from cedolini in c.cedolini
                        join rapportilavorovarianti in c.rapportilavorovarianti on cedolini.IdRapportoLavoroVarianti equals rapportilavorovarianti.Id
                        where cedolini.Id == idcedolino
                        select new {
                                        IdCedoliniTipi = cedolini.IdCedoliniTipi,
                                        IdRapportoLavoroVarianti = cedolini.IdRapportoLavoroVarianti,
                                        rapportilavorovarianti = new { IdAziendeAttivita = rapportilavorovarianti.IdAziendeAttivita}
                                        }).First();
                idattivita = v.rapportilavorovarianti.IdAziendeAttivita;
                idcedolinitipi = v.IdCedoliniTipi;
                idvariante = v.IdRapportoLavoroVarianti;
            }

        }

        /// <summary>
        /// Fills the construction-sector quarter of an event with hours from the employee's
        /// payslips whose type has Tipo "O". Only the three months before the event's start month
        /// count, for the same company and person, and only where the activity is linked to the
        /// employee's construction body. The employee needs RapportoLavoro and EnteEdile set, and
        /// the event needs CalcoloEdilizia set.
        /// </summary>
        internal void CaricaTrimestreEdilizia(Dipendenti dipendenteCorrente, Cedolinieventi evento)
        {
            //Individuo i cedolini nel trimestre
            int meseinizio = evento.DataInizio.Month - 3;
            // The quarter starts three months back, rolling into the previous year: an event in
            // February 2024 gives 2 - 3 = -1, so (2024 - 1)*100 + 11 = 202311.
            if (meseinizio > 0)
                meseinizio = evento.DataInizio.Year * 100 + meseinizio;
            else
                meseinizio = (evento.DataInizio.Year - 1) * 100 + (meseinizio + 12);

            // The quarter ends with the month before: February 2024 gives 202401, while January
            // 2024 gives 0 and so 202312.
            int mesefine = (evento.DataInizio.Month - 1);
            if (mesefine > 0)
                mesefine = evento.DataInizio.Year * 100 + mesefine;
            else
                mesefine = (evento.DataInizio.Year - 1) * 100 + (mesefine + 12);

            int idanagrafica = dipendenteCorrente.RapportoLavoro.IdAnagrafica;
            int idazienda = dipendenteCorrente.RapportoLavoro.IdAzienda;
            int identeedile = dipendenteCorrente.EnteEdile.Id;
            string desinenzamese = string.Empty;
            using (LibreriaDBContext c = new LibreriaDBContext())
            {
                var ListaCedolini = (from Tced in c.cedolini
                                    where Tced.rapportilavorovarianti.rapportilavoro.IdAzienda == idazienda 
                                    && Tced.rapportilavorovarianti.rapportilavoro.IdAnagrafica == idanagrafica 
                                    && Tced.rapportilavorovarianti.aziendeattivita.aziendeattivitaenti.FirstOrDefault(x => x.aziendeenti.Id == identeedile) != null
                                    && (Tced.cedolinitipi.MeseCompetenza >= meseinizio && Tced.cedolinitipi.MeseCompetenza <= mesefine) 
                                    && Tced.cedolinitipi.Tipo == "O"
                                    select new
                                    {
                                        Mese = Tced.cedolinitipi.MeseCompetenza,
                                        Cedolino = Tced,
                                        Eventi = Tced.cedolinieventicalcoli.Select(Tev => new { Evento = Tev.cedolinieventi, Calcolo = Tev })
                                    }).ToList();
                // Each payslip's month selects a field suffix: "1" for the first month of the
                // quarter, "3" for the last, and "2" otherwise. Hours therefore land in properties
                // such as OreOrdinarie1 or OreCig3, and several payslips of the same month add
                // into the same field.
                foreach (var cedolino in ListaCedolini)
                {
                    //ore lavorate normali

                    //ore per mese
                    if (cedolino.Mese == meseinizio)
                        desinenzamese = "1";
                    else if (cedolino.Mese == mesefine)
                        desinenzamese = "3";
                    else
                        desinenzamese = "2";

                    SommaValoreTrimestre(evento, cedolino.Cedolino.OreLavorate, "OreOrdinarie", desinenzamese);

                    // Holiday hours and permit hours both go into the same OreFerie field for the
                    // month.
                    SommaValoreTrimestre(evento, cedolino.Cedolino.FerieMese, "OreFerie", desinenzamese);
                    SommaValoreTrimestre(evento, cedolino.Cedolino.PermessiMese, "OreFerie", desinenzamese);
                    SommaValoreTrimestre(evento, cedolino.Cedolino.OreCig, "OreCig", desinenzamese);

                    foreach (var Tev in cedolino.Eventi)
                    {
                        // Only events of type "M" or "I" contribute their AssenzaLavoro hours,
                        // which are added into OreMalattia.
                        if (Tev.Evento.Tipo == "M" || Tev.Evento.Tipo == "I")
                            SommaValoreTrimestre(evento, Tev.Calcolo.AssenzaLavoro, "OreMalattia", desinenzamese);
                    }
                }
            }
        }
        /// <summary>
        /// Adds valore, through reflection, to the int property on the event's CalcoloEdilizia
        /// whose name is nomecampo plus desinenzamese. The decimal is cast to int, which drops the
        /// fraction: OreOrdinarie2 at 80 plus 40.5 becomes 120. A null valore changes nothing. A
        /// name with no matching property makes GetProperty return null, and the call throws.
        /// </summary>
        private void SommaValoreTrimestre(Cedolinieventi evento, decimal? valore, string nomecampo, string desinenzamese)
        {
            if (valore != null)
            {
                string nomedainteri = nomecampo + desinenzamese;
                int totale = ((int?)evento.CalcoloEdilizia.GetType().GetProperty(nomedainteri).GetValue(evento.CalcoloEdilizia, null)).ToInt();
                totale += (int)valore;
                evento.CalcoloEdilizia.GetType().GetProperty(nomedainteri).SetValue(evento.CalcoloEdilizia, totale, null);
            }

        }

        /// <summary>
        /// Fills a payslip model from its stored rows: body lines, bodies, footer, TFR, ANF rows,
        /// job orders and excluded items, then sorts the body by Ordine. Body lines look up their
        /// pay item in dipendente.Contratto.ListaVocipaga and ListaVocipagaAutomatiche, so
        /// CaricaVocipaga has to run first.
        /// </summary>
        public void CaricaDatiCedolino(Cedolini cedolinocorrente, Dipendenti dipendente)
        {
            cedolinocorrente.Vocicorpo = new System.Collections.ObjectModel.ObservableCollection<Cedolinicorpo>();
            cedolinocorrente.Enti = new System.Collections.ObjectModel.ObservableCollection<Cedolinienti>();
            using (LibreriaDBContext c = new LibreriaDBContext())
            {

                // Resolves to 0 when no stored payslip has this Id, and the child queries below
                // then use 0.
                int idcedolino = (from cedolini in c.cedolini
                                  where cedolini.Id == cedolinocorrente.Id
                                  select cedolini.Id).FirstOrDefault();

                //carico corpo cedolino
                var cedolinicorpo = (from z in c.cedolinicorpo
                                      where z.IdCedolini == idcedolino
                                      select z).ToList();

                foreach (var item in cedolinicorpo)
                {
                    var cedolini = new Cedolinicorpo();
                    // CopiaProprieta is used here in its extension form, with the entity first and
                    // the model second.
                    item.CopiaProprieta(cedolini);
                    // Lines without IdVoce keep a null Voce and rely on their own copied
                    // description.
                    if (item.IdVoce != null)
                    {
                        //cerco la voce di paga in lista
                        cedolini.Voce = dipendente.Contratto.ListaVocipaga.FirstOrDefault(x => x.Id == item.IdVoce);
                        //se non la trovo vuol dire che è quella di ente
                        if (cedolini.Voce == null)
                            cedolini.Voce = dipendente.Contratto.ListaVocipagaAutomatiche.FirstOrDefault(x => x.Id == item.IdVoce);
                    }

                    cedolinocorrente.Vocicorpo.Add(cedolini);
                }


                //carico enti
                var cedolinienti = (from z in c.cedolinienti
                                     where z.IdCedolini == idcedolino
                                     select z).ToList();
                foreach (var item in cedolinienti)
                {
                    var cedolini = new Cedolinienti();
                    item.CopiaProprieta(cedolini);
                    cedolinocorrente.Enti.Add(cedolini);
                }

                //carico piede
                var cedolinipiede = (from z in c.cedolinipiede
                                      where z.IdCedolini == idcedolino
                                      select z).FirstOrDefault();

                // Piede is always replaced, and stays empty when no footer row exists. DatiTfr, by
                // contrast, keeps its previous value when no TFR row is stored.
                cedolinocorrente.Piede = new Cedolinipiede();
                if (cedolinipiede != null)
                    cedolinipiede.CopiaProprieta(cedolinocorrente.Piede);
                //carico dati tfr

                var datitfr = (from z in c.cedolinitfr
                               where z.IdCedolini == idcedolino
                               select z).FirstOrDefault();
                if (datitfr != null)
                {
                    cedolinocorrente.DatiTfr = new Cedolinitfr();
                    datitfr.CopiaProprieta(cedolinocorrente.DatiTfr);
                }

                // ListaAnf is replaced on each load, so rows from an earlier load do not remain.
                cedolinocorrente.ListaAnf = new ObservableCollection<Cedolinianf>();

                var anfcedolino = (from z in c.cedolinianf
                                   where z.IdCedolini == idcedolino
                                   select z).ToList();
                foreach (var item in anfcedolino)
                {
                    var cedolini = new Cedolinianf();
                    item.CopiaProprieta(cedolini);
                    cedolinocorrente.ListaAnf.Add(cedolini);
                }
                //carico vere commesse descrizione nel cedolino
                var datiaziendacommesse = (from Tcedcom in c.cedolinicommesse
                                           join Taziendeappcomm in c.aziendeappaltocommessa on Tcedcom.IdCommessa equals Taziendeappcomm.Id
                                           where Tcedcom.IdCedolini == idcedolino
                                           select new { Tcedcom, Taziendeappcomm.Descrizione }).ToList();
                // Job orders are replaced only when at least one is stored. Otherwise
                // CedoliniCommesse keeps bridator previous value.
                if (datiaziendacommesse != null && datiaziendacommesse.Count() != 0)
                {
                    cedolinocorrente.CedoliniCommesse = new ObservableCollection<Cedolinicommesse>();
                    foreach (var item in datiaziendacommesse)
                    {
                        var cc = new Cedolinicommesse();
                        item.Tcedcom.CopiaProprieta(cc);
                        cc.Commessa = item.Descrizione;
                        cedolinocorrente.CedoliniCommesse.Add(cc);
                    }
                }

                //carico eventuali voci escluse dal calcolo tutti i cedolini
                var vociescluse = (from z in c.cedolinivociescluse
                                   where z.IdCedolini == idcedolino
                                   select z).ToList();
                // ListaVociEscluse is replaced only when rows exist; otherwise the previous value
                // stays.
                if (vociescluse.Count != 0)
                {
                    cedolinocorrente.ListaVociEscluse = new System.Collections.ObjectModel.ObservableCollection<Cedolinivociescluse>();
                    foreach (var item in vociescluse)
                    {
                        var cc = new Cedolinivociescluse();
                        item.CopiaProprieta(cc);
                        cedolinocorrente.ListaVociEscluse.Add(cc);
                    }

                }
            }
            // SalvaDati stores body lines with Ordine 1..n in list order, so this sort restores
            // that order.
            cedolinocorrente.Vocicorpo = new ObservableCollection<Cedolinicorpo>(cedolinocorrente.Vocicorpo.OrderBy(o => o.Ordine));
        }
    }
}

namespace CalcoloCedolini.DataAccess
{
    using System;
    using System.Collections.Generic;
    using Libreria.DataContext;
    using System.Linq;
    using CalcoloCedolini.Model;
    using System.Collections.ObjectModel;
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// Fills three lists on the employee's contract. ListaVocipaga holds the items of this
        /// contract plus generic items with no contract and no automatic type, each with its
        /// calculation rows split into "D" rows and "M" rows. ListaVocipagaAutomatiche holds the
        /// generic items that do have an automatic type. ListaVocipagaManuali merges both kinds
        /// found in ListaVocipaga and is sorted by Codice.
        /// </summary>
        public void CaricaVocipaga(CalcoloCedolini.Model.Dipendenti dipendentecorrente)
        {
            dipendentecorrente.Contratto.ListaVocipaga = new ObservableCollection<Vocipaga>();
            dipendentecorrente.Contratto.ListaVocipagaAutomatiche = new ObservableCollection<Vocipaga>();

            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {

                var vociCarica = from vocipaga in dbContext.vocipaga.Where(vocipaga => vocipaga.IdContratto == dipendentecorrente.Contratto.Id || (vocipaga.IdContratto == null && vocipaga.TipoVoceAutomatica == null))
                                 select new
                                 {
                                     vocipaga = vocipaga,
                                     vocipagacalcoli = vocipaga.vocipagacalcoli
                                 };

                foreach (var result in vociCarica)
                {
                    Vocipaga voce = new Vocipaga();
                    voce.CalcoliDatoBase = new ObservableCollection<Vocipagacalcoli>();
                    voce.CalcoliMoltiplicatore = new ObservableCollection<Vocipagacalcoli>();

                    Libreria.GestioneDB.CopiaProprieta(result.vocipaga, voce);

                    // Calculation rows with a Tipo other than "D" or "M" are dropped.
                    foreach (Libreria.Model.vocipagacalcoli item in result.vocipagacalcoli.Where(x => x.Tipo == ("D")))
                    {
                        Vocipagacalcoli itemdb = new Vocipagacalcoli();

                        Libreria.GestioneDB.CopiaProprieta(item, itemdb);

                        voce.CalcoliDatoBase.Add(itemdb);
                    }
                    foreach (Libreria.Model.vocipagacalcoli item in result.vocipagacalcoli.Where(x => x.Tipo == ("M")))
                    {
                        Vocipagacalcoli itemdb = new Vocipagacalcoli();

                        Libreria.GestioneDB.CopiaProprieta(item, itemdb);

                        voce.CalcoliMoltiplicatore.Add(itemdb);
                    }
                    dipendentecorrente.Contratto.ListaVocipaga.Add(voce);
                }

                var vociAuto = from vocipaga in dbContext.vocipaga.Where(vocipaga => vocipaga.IdContratto == null && vocipaga.TipoVoceAutomatica != null)
                               select new
                               {
                                   vocipaga = vocipaga,
                               };

                foreach (var result in vociAuto)
                {
                    Vocipaga itemdb = new Vocipaga();
                    Libreria.GestioneDB.CopiaProprieta(result.vocipaga, itemdb);
                    dipendentecorrente.Contratto.ListaVocipagaAutomatiche.Add(itemdb);
                }

                // Copio ListaVocipaga in ListaVocipagaManuali Senza riferimento per avere tutte le voci disponibili da contratto

                dipendentecorrente.Contratto.ListaVocipagaManuali = new ObservableCollection<Vocipaga>(dipendentecorrente.Contratto.ListaVocipaga.Where(x => x.IdContratto == dipendentecorrente.Contratto.Id));

                // A generic item is added only when no contract item shares its Codice, so the
                // contract version wins. With code 100 in both, only the contract's item is
                // listed.
                foreach (var itemvoce in dipendentecorrente.Contratto.ListaVocipaga.Where(x => x.IdContratto == null))
                {
                    if (dipendentecorrente.Contratto.ListaVocipagaManuali.FirstOrDefault(x => x.Codice == itemvoce.Codice) == null)
                        dipendentecorrente.Contratto.ListaVocipagaManuali.Add(itemvoce);
                }

                // The merged list is rebuilt sorted by Codice. It holds the same Vocipaga objects
                // as ListaVocipaga, not copies.
                dipendentecorrente.Contratto.ListaVocipagaManuali = new ObservableCollection<Vocipaga>(dipendentecorrente.Contratto.ListaVocipagaManuali.OrderBy(x => x.Codice));

            }
        }
        /// <summary>
        /// Upserts the employee's events: new ones (Id 0) and ones with calculation rows. Each
        /// event is inserted when its Id has no row, copied onto the entity and saved at once, and
        /// the generated Id is written back to the model. SalvaDati later links calculation rows
        /// through these Ids. The method returns true on every completed run; exceptions from
        /// saving propagate.
        /// </summary>
        public bool AggiornaCedoliniEventi(Dipendenti dipendentecorrente, Cedolini cedolinocorrente)
        {

            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // Events that already have an Id and no calculation rows are skipped.
                foreach (Model.Cedolinieventi evento in dipendentecorrente.ListaCedolinieventi.Where(x => x.Id == 0 || x.ListaCalcoli.Count() != 0))
                {
                    Libreria.Model.cedolinieventi item;
                    item = dbContext.cedolinieventi.FirstOrDefault(x => x.Id == evento.Id);

                    if (item == null)
                    {
                        item = new Libreria.Model.cedolinieventi();
                        dbContext.cedolinieventi.Add(item);
                    }

                    Libreria.GestioneDB.CopiaProprieta(evento, item);
                    dbContext.SaveChanges();

                    evento.Id = item.Id;

                }
            }
            return true;
        }
        /// <summary>
        /// Upserts a single event: it is inserted when its Id has no row; otherwise the stored row
        /// is overwritten from the model. Returns true on every completed run.
        /// </summary>
        public bool AggiornaCedoliniEvento(Cedolinieventi cedolinoeventocorrente)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {

                Libreria.Model.cedolinieventi evento;

                evento = dbContext.cedolinieventi.FirstOrDefault(z => z.Id == cedolinoeventocorrente.Id);
                if (evento == null)
                {
                    evento = new Libreria.Model.cedolinieventi();
                    dbContext.Add(evento);
                }

                Libreria.GestioneDB.CopiaProprieta(cedolinoeventocorrente, evento);
                dbContext.SaveChanges();
            }

            return true;
        }
        /// <summary>
        /// Deletes one event together with its calculation rows and construction rows for the given
        /// payslip. Each kind is removed in a loop until the lookup finds no more, and everything
        /// is persisted in one save. The return value is Salvadati's result; when the event does
        /// not exist, there is nothing to remove.
        /// </summary>
        public bool CancellaCedoliniEventi(int idcedolini, int idcedolinieventi)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                {
                    Libreria.Model.cedolinieventi evento = dbContext.cedolinieventi.FirstOrDefault(x => x.Id == idcedolinieventi);
                    if (evento != null)
                    {

                        Libreria.Model.cedolinieventicalcoli itemcalcolo;
                        itemcalcolo = evento.cedolinieventicalcoli.FirstOrDefault(z => z.IdCedolini == idcedolini && z.IdCedoliniEventi == idcedolinieventi);

                        while (itemcalcolo != null)
                        {
                            dbContext.Remove(itemcalcolo);
                            itemcalcolo = evento.cedolinieventicalcoli.FirstOrDefault(z => z.IdCedolini == idcedolini && z.IdCedoliniEventi == idcedolinieventi);
                        }

                        Libreria.Model.cedolinieventiedilizia itemedilizia;

                        itemedilizia = evento.cedolinieventiedilizia.FirstOrDefault(z => z.IdCedolini == idcedolini && z.IdCedoliniEventi == idcedolinieventi);

                        while (itemedilizia != null)
                        {
                            dbContext.Remove(itemedilizia);
                            itemedilizia = evento.cedolinieventiedilizia.FirstOrDefault(z => z.IdCedolini == idcedolini && z.IdCedoliniEventi == idcedolinieventi);
                        }
                        // The event is removed after bridator calculation and construction-sector rows,
                        // and everything is persisted in the single save below.
                        dbContext.Remove(evento);
                    }

                    return Libreria.GestioneDB.Salvadati(dbContext);

                }
            }
        }
    }
}

namespace CalcoloCedolini.DataAccess
{
    using Libreria;
    using Microsoft.EntityFrameworkCore;
    using Microsoft.VisualBasic;
    using Presenze.DataAccess;
    using Presenze.Model;
    using System.Collections.ObjectModel;
    using System.Data;
    using System.Diagnostics.Tracing;
    using System.Dynamic;
    using System.Text;
    using System.Transactions;
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// Writes a payslip and its dependent rows. An existing payslip first has its old dependent
        /// data removed by CancellaDatiCedolino, then its header overwritten; a new payslip is
        /// inserted and saved alone to get an Id. Child rows, instalment entries, attendance links
        /// and ANF links are then added and saved together, and advances are linked last. Returns
        /// false when the deletion or one of the checked saves fails.
        /// </summary>
        internal bool SalvaDati(CalcoloCedolini.Model.Dipendenti dipendentecorrente, CalcoloCedolini.Model.Cedolini cedolinocorrente,ObservableCollection<global::Presenze.Model.Presenze> listapresenze)
        {
            //Questa procedura salva un nuovo cedolino o salva le modifiche di un cedolino esistente
            //Se in caso di modifica di cedolino ci sono variazioni nella struttura delle voci occorre
            //prima cancellare il precedente salvato

            int _segno=-1;

            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {

                Libreria.Model.cedolini cedolino = null;

                //Controllo se esiste un cedolino
                if (cedolinocorrente.Id != 0)
                {
                    //Se esiste un cedolino cancello le precedente variazioni e recupero il cedolino fisico
                    if (!CancellaDatiCedolino(cedolinocorrente.Id)) return false;

                    // CancellaDatiCedolino runs in its own context, so the header is loaded here
                    // only after the old dependent rows are gone.
                    cedolino = db.cedolini.FirstOrDefault(z => z.Id == cedolinocorrente.Id);

                    Libreria.GestioneDB.CopiaProprieta(cedolinocorrente, cedolino);

                    //E' da bloccare il copia proprieta semplice per le voci per l'eventuale forzatura
                    //di anf
                    if (cedolinocorrente.swForzaturaAnf==false) cedolino.ForzaturaANF = null;

                }
                else
                {
                   //Se non cè un cedolino devo inserire il cedolino
                     cedolino = new Libreria.Model.cedolini();

                    Libreria.GestioneDB.CopiaProprieta(cedolinocorrente, cedolino);

                    //E' da bloccare il copia proprieta semplice per le voci per l'eventuale forzatura
                    //di anf 
                    if (cedolinocorrente.swForzaturaAnf==false) cedolino.ForzaturaANF = null;

                    db.cedolini.Add(cedolino);

                    // The header is saved alone first so it has its generated Id, which the
                    // instalment entries below store in Pratica and IdRiferimento.
                    if (!Libreria.GestioneDB.Salvadati(db)) return false;

                    cedolinocorrente.Id = cedolino.Id;

                }

                //Salvo i record delle competenze
                if (cedolinocorrente.ValoriPaga!=null)
                {
                    foreach (var riga in cedolinocorrente.ValoriPaga)
                    {
                        var vp = new Libreria.Model.cedolinivaloripaga();
                        Libreria.GestioneDB.CopiaProprieta(riga, vp);
                        // Child rows are added through the header's navigation collections, so the
                        // final save sets their IdCedolini.
                        cedolino.cedolinivaloripaga.Add(vp);
                    }
                }



                //Salvo eventuali scomposizioni ed eventuali dati di calcolo dell'edilizia
                foreach (Model.Cedolinieventi evento in dipendentecorrente.ListaCedolinieventi.Where(x => x.ListaCalcoli.Count != 0 || x.CalcoloEdilizia != null))
                {
                    // Only events with calculation rows or construction data produce rows here.
                    foreach (var calcolo in evento.ListaCalcoli)
                    {

                        var scomposizione = new Libreria.Model.cedolinieventicalcoli();
                        Libreria.GestioneDB.CopiaProprieta(calcolo, scomposizione);

                        // IdCedoliniEventi comes from the event model, so events need their saved
                        // Id from AggiornaCedoliniEventi before this runs; an event that was never
                        // saved would be linked to 0.
                        scomposizione.IdCedoliniEventi = evento.Id;
                        // The Id is reset so that every row is inserted as new, since the old rows
                        // were deleted above.
                        scomposizione.Id = 0;

                        cedolino.cedolinieventicalcoli.Add(scomposizione);

                    }

                    //Salvo anche gli eventuali dati edili del singolo evento
                    if (evento.CalcoloEdilizia!=null)
                    {
                        var calcoloedilizia = new Libreria.Model.cedolinieventiedilizia();

                        Libreria.GestioneDB.CopiaProprieta(evento.CalcoloEdilizia, calcoloedilizia);

                        calcoloedilizia.Id = 0;

                        calcoloedilizia.IdCedoliniEventi = evento.Id;

                        cedolino.cedolinieventiedilizia.Add(calcoloedilizia);
                        

                    }



                }

                // Body lines get Ordine 1, 2, 3 and so on in Vocicorpo order, and
                // CaricaDatiCedolino sorts on it to restore that order.
                int Progressivo = 1;
                foreach (var riga in cedolinocorrente.Vocicorpo)
                {
                    var vc = new Libreria.Model.cedolinicorpo();
                    Libreria.GestioneDB.CopiaProprieta(riga, vc);

                    vc.Id = 0;

                    //Controllo se c'è un riferimento ad una voce del sistema
                    if (riga.IdVoce != null) vc.Descrizione = null;

                    //Aggiungo anche il campo dove viene memorizzato il numero 
                    vc.Ordine = Progressivo;

                    cedolino.cedolinicorpo.Add(vc);

                    Progressivo++;

                    // A line whose pay item belongs to an hours bank and has a bank type also
                    // writes a bank row. Type "I" records the multiplier as hours accrued, and any
                    // other type records it as hours used.
                    if ((riga.Voce?.IdBancaOre!=null) && !String.IsNullOrEmpty(riga.Voce?.BancaOreTipo))
                    {

                        //Se contiene il dato della voce di riferimento alla banca ore la registro i
                        //in cedolinibancaore
                        var bancaore = new Libreria.Model.cedolinibancaore();
                        bancaore.IdBancaOre = riga.Voce.IdBancaOre.Value;
                        if (riga.Voce.BancaOreTipo == "I") bancaore.QuotaMaturata = riga.Moltiplicatore; else bancaore.QuotaGoduta = riga.Moltiplicatore;

                        cedolino.cedolinibancaore.Add(bancaore);


                    }

                }

                foreach (var riga in cedolinocorrente.Enti)
                {
                    var ve = new Libreria.Model.cedolinienti();
                    Libreria.GestioneDB.CopiaProprieta(riga, ve);
                    // Ids are reset so these rows are inserted, the same as the DMAG, job-order
                    // and excluded-item rows below.
                    ve.Id = 0;

                    cedolino.cedolinienti.Add(ve);

                }

                if (cedolinocorrente.CedoliniDmag!=null)
                {
                    foreach (var riga in cedolinocorrente.CedoliniDmag)
                    {
                        var vd = new Libreria.Model.cedolinidmag();
                        Libreria.GestioneDB.CopiaProprieta(riga, vd);
                        vd.Id = 0;

                        cedolino.cedolinidmag.Add(vd);
                    }
                }

                if (cedolinocorrente.CedoliniCommesse!=null)
                {
                    foreach (var riga in cedolinocorrente.CedoliniCommesse)
                    {
                        var vd = new Libreria.Model.cedolinicommesse();
                        Libreria.GestioneDB.CopiaProprieta(riga, vd);
                        vd.Id = 0;

                        cedolino.cedolinicommesse.Add(vd);
                    }
                }

                //Salvataggio delle rate di ratei
                foreach (Model.Rapportilavororatei rl in dipendentecorrente.ListaRatei)
                {
                    // Only instalments not yet tied to a payslip (IdCedolini 0) are written for
                    // this one.
                    foreach (Model.Cedoliniratei cr in rl.Rate.Where(x=>x.IdCedolini==0))
                    {
                        var cdr = new Libreria.Model.cedoliniratei();
                        cdr.IdRapportiLavoroRatei = cr.IdRapportiLavoroRatei;
                        cdr.ImportoRata = cr.ImportoRata;

                        cedolino.cedoliniratei.Add(cdr);

                    }

                }


                // Exactly one footer row is written per payslip. Bridator values drive the instalment
                // entries below.
                Libreria.Model.cedolinipiede cp = new Libreria.Model.cedolinipiede();
                Libreria.GestioneDB.CopiaProprieta(cedolinocorrente.Piede, cp);

                cedolino.cedolinipiede.Add(cp);

                //Se ci sono valori di ritenute fiscali e detrazioni inserisco i dati nei corrctti flussi 
                //di pagamento rata
                //Agsiorno l'anticipato dell'anno precedente solo per i conguagli dicembre poichè
                //è l'unico dove i vaolri di ritenute fiscali sono rappresentativi nel cedolino
                if (cedolinocorrente.TipoCedolinoTipi=="D")
                {

                    // For payslip type "D", the year comes from the certification month and the
                    // month from the competence month. MeseCertificazione 202412 gives annocert
                    // 2024 and annodatiannuali 2025, and MeseCompetenza 202412 gives
                    // meseriferimento 12.
                    int annocert=(int)Math.Truncate(cedolinocorrente.MeseCertificazione / 100D);
                    int annodatiannuali = annocert + 1;
                    int meseriferimento= cedolinocorrente.MeseCompetenza % 100;

                    //Rate conguaglio
                    int numerorate = 11;
                    // Surtaxes are spread over 11 instalments, reduced by the month number when
                    // the competence month is 1 or 2. Month 12 keeps 11, month 1 gives 10, and
                    // month 2 gives 9.
                    if (meseriferimento<=2) numerorate=numerorate-meseriferimento;


                    //Determino l'anno urbano da mettere nel primo anno della rateizzazione
                    int annoinizio = annocert;
                    // The first instalment falls in the month after the competence month, rolling
                    // the year, so month 12 of 2024 gives January 2025.
                    int meseinizio = meseriferimento + 1;
                    if (meseinizio > 12)
                    {
                        meseinizio = 1;
                        annoinizio = annoinizio + 1;
                    }

                    //Prima si aggiorna i dati dell'anno precedente in rapporitlavorodatiannuali
                    var annoprecedente = db.rapportilavorodatiannuali.FirstOrDefault(z => z.IdRapportoLavoro == cedolinocorrente.IdRapportoLavoro && z.Anno == annodatiannuali);
                    // Only an existing annual-data row for the following year is updated; none is
                    // created. Regional and municipal surtaxes take numerorate instalments and the
                    // bonus a fixed 8, each only when its footer amount is non-zero.
                    if (annoprecedente != null)
                    {
                        if (!cp.ImpostaRegionaleDovuta.IsNullOrZero())
                        {
                            annoprecedente.AddizionaleRegionaleAnnoPrecedente = cp.ImpostaRegionaleDovuta;
                            annoprecedente.RateAddizionaleRegionaleAnnoPrecedente = numerorate;
                        }

                        if (!cp.ImpostaComunaleDovuta.IsNullOrZero())
                        {
                            annoprecedente.AddizionaleComunaleAnnoPrecedente = cp.ImpostaComunaleDovuta;
                            annoprecedente.RateAddizionaleComunaleAnnoPrecedente = numerorate;
                        }

                        if (!cp.BonusDL32020Dovuto.IsNullOrZero())
                        {
                            annoprecedente.BonusDL32020AnnoPrecedente = cp.BonusDL32020Dovuto;
                            annoprecedente.RateBonusDL32020AnnoPrecedente = 8;
                        }

                    }

                    // A non-zero fiscal adjustment becomes one single-instalment entry. A positive
                    // amount is a debit (Tipo "D"). A negative amount is a credit (Tipo "B"),
                    // stored as a positive figure by multiplying by _segno, so -150 is saved as
                    // 150 of type B.
                    if (!cp.RitenuteFiscali.IsNullOrZero())
                    {

                        Libreria.Model.rapportilavororatei rl = new Libreria.Model.rapportilavororatei();

                        rl.IdRapportoLavoro = cedolinocorrente.IdRapportoLavoro;
                        rl.Pratica = cedolinocorrente.Id.ToString();
                        // The description says whether the adjustment is "a debito" or "a credito"
                        // and ends with the packed competence month.
                        rl.Descrizione = "Conguaglio fiscale " + (cp.RitenuteFiscali > 0 ? "a debito " : "a credito ") + cedolinocorrente.MeseCompetenza;
                        rl.MesiApplicazione = "N";
                        rl.Tipo = cp.RitenuteFiscali > 0 ? "D" : "B";
                        rl.Situazione = "A";
                        rl.AnnoInizio = annoinizio;
                        rl.MeseInizio = meseinizio;
                        rl.NumeroRate = 1;
                        rl.IdRiferimento = cedolinocorrente.Id;

                        rl.ImportoComplessivo = (decimal)(cp.RitenuteFiscali > 0 ? cp.RitenuteFiscali : cp.RitenuteFiscali * _segno);
                        rl.ImportoRata = (decimal)(cp.RitenuteFiscali > 0 ? cp.RitenuteFiscali : cp.RitenuteFiscali * _segno);

                        db.rapportilavororatei.Add(rl);
                    }

                }

                //Se ci sono valori di anticipo inserisco il dato nei corrctti flussi 
                //di pagamento rata AM
                //Prendo il dato del cedolino definito in cosa di peridoi indietro





                if (!cp.AnticipoMalattia.IsNullOrZero())
                {
                    // A non-zero sickness advance becomes a single-instalment correction entry of
                    // type "R", starting in the competence month.
                    Libreria.Model.rapportilavororatei rl = new Libreria.Model.rapportilavororatei();

                    rl.IdRapportoLavoro = cedolinocorrente.IdRapportoLavoro;
                    rl.Pratica = cedolinocorrente.Id.ToString();
                    rl.Descrizione = "Scrittura di correzione cedolino " + cedolinocorrente.MeseCompetenza;
                    rl.Tipo = "R";
                    rl.MesiApplicazione = "N";
                    rl.Situazione = "A";

                    //Mi serve con stesso anno rapportolavoro
                    rl.AnnoInizio = (short)Math.Truncate(cedolinocorrente.MeseCompetenza / 100D);
                    rl.MeseInizio = (byte)(cedolinocorrente.MeseCompetenza % 100);
                    rl.ImportoComplessivo = (decimal)cp.AnticipoMalattia;
                    rl.NumeroRate = 1;
                    rl.ImportoRata = (decimal)cp.AnticipoMalattia;
                    rl.IdRiferimento = cedolinocorrente.Id;

                    db.rapportilavororatei.Add(rl);


                }

                //ARROTONDAMENTO
                if (!cp.ArrotondamentoAttuale.IsNullOrZero())
                {
                    // A non-zero rounding amount becomes a type "E" entry in the competence month,
                    // with its sign kept as stored.
                    Libreria.Model.rapportilavororatei rl = new Libreria.Model.rapportilavororatei();

                    rl.IdRapportoLavoro = cedolinocorrente.IdRapportoLavoro;
                    rl.Pratica = cedolinocorrente.Id.ToString();
                    rl.Descrizione = "Scrittura per netto negativo" + cedolinocorrente.MeseCompetenza;
                    rl.Tipo = "E";
                    rl.MesiApplicazione = "N";
                    rl.Situazione = "A";

                    //Mi serve con stesso anno rapportolavoro
                    rl.AnnoInizio = (short)Math.Truncate(cedolinocorrente.MeseCompetenza / 100D);
                    rl.MeseInizio = (byte)(cedolinocorrente.MeseCompetenza % 100);
                    rl.ImportoComplessivo = (decimal)cp.ArrotondamentoAttuale;
                    rl.NumeroRate = 1;
                    rl.ImportoRata = (decimal)cp.ArrotondamentoAttuale;
                    rl.IdRiferimento = cedolinocorrente.Id;

                    db.rapportilavororatei.Add(rl);


                }


                //SAlvataggio dati Tfr
                if (cedolinocorrente.DatiTfr != null)
                {
                    // The TFR row is written only when the model carries TFR data.
                    Libreria.Model.cedolinitfr ct = new Libreria.Model.cedolinitfr();
                    Libreria.GestioneDB.CopiaProprieta(cedolinocorrente.DatiTfr, ct);
                    cedolino.cedolinitfr.Add(ct);

                }


                //Scrivo il legame Presenze <--> Cedolino
                foreach (var record in listapresenze)
                {
                    // Each attendance row is linked by its Id; rows no longer in the database are
                    // skipped.
                    var record1 = db.presenze.FirstOrDefault(z => z.Id == record.Id);
                    if (record1 != null) record1.IdCedolini = cedolinocorrente.Id;

                    //Se ho dei dati di gestione codici dei singoli record allora li devo sostituire sulla base

                    foreach (global::Presenze.Model.PresenzeGestioneCodici recordpgc in record.PresenzeGestioneCodici)
                    {
                        //seè già stato medificato la cancellazione ha rilasciato il collegamento a cedolini
                        //quindi devo reimpostarlo
                        if (recordpgc.Id != 0)
                        {
                            record1 = db.presenze.FirstOrDefault(z => z.Id == recordpgc.Id);
                            if (record1 != null) record1.IdCedolini = cedolinocorrente.Id;
                        }
                    }

                }

                //Se ci sono giornate AGRICOLE inserisco i dati dei giorni trovati
                //Saranno dati certi perchè per ogni singolo gestione agricoltura 
                //ci sarà del generatore di cedolino automatico il richiamo a scrivere quel dato
                if (InfoGlobali.LicenzaUso == "311")
                {
                    // Runs only under licence "311". The DMAG days on the variant's existing
                    // agricultural row for the competence month are overwritten with
                    // GiorniLavorati, cast to byte. No row is created when none exists for that
                    // month.
                    var rlvar = db.rapportilavorovarianti.FirstOrDefault(z => z.Id == cedolinocorrente.IdRapportoLavoroVarianti);
                    if (rlvar != null && rlvar.giorniagricoli!=null)
                    {
                        int annoga = (int)Math.Truncate(cedolinocorrente.MeseCompetenza / 100D);
                        int mesega = (int)(cedolinocorrente.MeseCompetenza % 100);

                        var ga = rlvar.giorniagricoli.FirstOrDefault(z => z.Anno == annoga && z.Mese == mesega);

                        if (ga!=null && cedolinocorrente.GiorniLavorati!=null)
                        {
                            ga.GiorniDmag=(byte)cedolinocorrente.GiorniLavorati; 
                        }

                    }


                }


                //Gestione delle voci escluse a livello di tariffa e similari
                if (cedolinocorrente.ListaVociEscluse!=null)
                {
                    // Excluded items are reinserted with Id 0, one row per model entry.
                    foreach (CalcoloCedolini.Model.Cedolinivociescluse riga in cedolinocorrente.ListaVociEscluse)
                      {
                        Libreria.Model.cedolinivociescluse v = new Libreria.Model.cedolinivociescluse();
                        Libreria.GestioneDB.CopiaProprieta(riga,v);
                        v.Id = 0;
                        cedolino.cedolinivociescluse.Add(v);


                    }


                }


                //Scrivo il legame dei dati ANF con il cedolino
                foreach (var item in cedolinocorrente.ListaAnf.Where(x => x.Tipo == "C"))
                {
                   // ANF rows of type "C" are inserted as new children of this payslip.
                   Libreria.Model.cedolinianf anf = new Libreria.Model.cedolinianf();
                    Libreria.GestioneDB.CopiaProprieta(item, anf);
                    cedolino.cedolinianf.Add(anf);
                }

                // ANF rows of type "A" already exist, as returned by CaricaAssegniArretrati, and
                // are only repointed to this payslip; First throws when such a row has been
                // deleted.
                foreach (var item in cedolinocorrente.ListaAnf.Where(x => x.Tipo == "A"))
                {
                    Libreria.Model.cedolinianf anf = db.cedolinianf.First(x => x.Id == item.Id);
                    anf.IdCedolini = cedolinocorrente.Id;

                }


                // This single save writes the header changes and every child row, entry and link
                // added above.
                if (!Libreria.GestioneDB.Salvadati(db)) return false;

                if (cedolinocorrente.Id==0) cedolinocorrente.Id = cedolino.Id;

                //CONTROLLI PER GESTIONE ACCONTI

                foreach (CalcoloCedolini.Model.Acconticedolini record in dipendentecorrente.ListaAcconti)
                {

                    // Advances with no payslip, or already on this one, are linked to it; advances
                    // on other payslips are left alone.
                    if (record.IdCedolini==null || record.IdCedolini==cedolinocorrente.Id)
                    {

                        var record1 = db.acconticedolini.FirstOrDefault(x => x.Id == record.Id);
                        record1.IdCedolini = cedolinocorrente.Id;
                        // Each advance is saved on bridator own, and the result of this save is not
                        // checked.
                        Libreria.GestioneDB.Salvadati(db);

                    }
                }


            }


            return true;


        }


        /// <summary>
        /// Procedura che cancella un cedolino fissato
        /// </summary>
        /// <param name="cedolinocorrente"></param>
        /// <returns></returns>
        public bool CancellaCedolino(Model.Cedolini cedolinocorrente)
        {


            // Removes a stored payslip: first its dependent data through CancellaDatiCedolino,
            // then the header, with an operation log entry. Returns false when either step fails.
            // It returns true otherwise, including when the header no longer exists.
            using (var db = new Libreria.DataContext.LibreriaDBContext())
            {

                // If deleting the dependent data fails, the header is left untouched and false is
                // returned.
                if (!CancellaDatiCedolino(cedolinocorrente.Id)) return false;


                //CANCELLO IL CEDOLINO PRECEDENTEMENTE SALVATO
                var cedolinoprecedente = db.cedolini.FirstOrDefault(z => z.Id == cedolinocorrente.Id);

                if (cedolinoprecedente!=null)
                {
                    //Evento cancellazione cedolino 
                    db.Remove(cedolinoprecedente);


                    //Scrivo registro evento nel caso la cancellazione sia effettiva
                    if (cedolinoprecedente.Id != 0)
                    {

                        // The data for the log is queried after Remove but before the save, so the
                        // row is still in the database and First finds it.
                        var cedolinonuovo = db.cedolini.Where(cedolini => cedolini.Id == cedolinoprecedente.Id)
                                               .Select(cedolini => new
                                               {
                                                   MeseCompetenza = cedolini.cedolinitipi.MeseCompetenza,//Campo 0
                                                   Dipendente =cedolini.rapportilavorovarianti.rapportilavoro.anagrafica.RagionprineVane,//Campo 1
                                                   Azienda=cedolini.rapportilavorovarianti.rapportilavoro.aziende.anagrafica.RagionprineVane,//Campo 2
                                               }).First();

                    // The log line holds the current time, competence month, employee, company,
                    // operator and terminal, and is passed to Varie.RegistraLogOperazione with
                    // "cassa".
                    StringBuilder Messaggio = new StringBuilder(DateTime.Now.ToString() + " Cancellazione cedolino ");
                    Messaggio.Append("mese competenza " + cedolinonuovo.MeseCompetenza.ToString());
                    Messaggio.Append(" dipendente " + cedolinonuovo.Dipendente);
                    Messaggio.Append(" azienda " + cedolinonuovo.Azienda);
                    Messaggio.Append(" operatore " + InfoGlobali.DescrizioneUtente);
                    Messaggio.Append(" sul terminale " + InfoGlobali.NomeTerminale);

                    Varie.RegistraLogOperazione("cassa",Messaggio.ToString());

                    }



                    if (!Libreria.GestioneDB.Salvadati(db)) return false;

                }

            }

            return true;

        }



    }
}

namespace CalcoloCedolini.DataAccess
{
    using System;
    using System.Linq;
  public partial class CalcoloCedoliniProvider
  {

    /// <summary>
    /// Returns the earlier payslips of the same employment relationship, excluding idcedolino, for
    /// year anno up to and including month mese. Months are judged by competence month, or by
    /// certification month when fiscale is true. Each payslip comes with its footer, TFR and body
    /// rows and the collaborator flag. It also carries the summed base amounts of items with
    /// CodiceDm L024 and L098. A third sum adds the products of items with multiplier type 7 or 8
    /// or the exemption flag.
    /// </summary>
    public System.Collections.ObjectModel.ObservableCollection<Model.Cedolini> CaricaStoricoCedolini(int anno, int mese, Model.Dipendenti dipendentecorrente, int idcedolino, bool fiscale = false)
    {
      System.Collections.ObjectModel.ObservableCollection<Model.Cedolini> risultato = new System.Collections.ObjectModel.ObservableCollection<Model.Cedolini>();
      using (Libreria.DataContext.LibreriaDBContext ctx = new Libreria.DataContext.LibreriaDBContext())
      {
        //Seleziono gli estremi dei rapporti di lavoro di questa persona
        var datiRapporto = ctx.cedolini
          .Join(
            ctx.rapportilavorovarianti,
            cedolini => cedolini.IdRapportoLavoroVarianti,
            rapportilavorovarianti => rapportilavorovarianti.Id,
            (cedolini, rapportilavorovarianti) => new { cedolini, rapportilavorovarianti })
          .Where(h => h.rapportilavorovarianti.IdRapportoLavoro == dipendentecorrente.RapportoLavoro.Id && h.cedolini.Id != idcedolino)
          .Select(x => new
          {
            x.cedolini,
            x.cedolini.cedolinitipi.MeseCompetenza,
            x.cedolini.cedolinitipi.MeseCertificazione,
            x.cedolini.rapportilavorovarianti.IdRapportoLavoro,
            MeseFiscale = (int)x.cedolini.cedolinitipi.MeseFiscale,
            x.cedolini.cedolinipiede,
            x.cedolini.cedolinienti,
            x.cedolini.cedolinitfr,
            x.rapportilavorovarianti.aziendeattivita.TipoPaghe,
            Imponibile2 = x.cedolini.cedolinicorpo.Where(x => x.IdVoce != null && x.vocipaga.CodiceDm == "L024").Sum(x => x.DatoBase),
            Imponibile3 = x.cedolini.cedolinicorpo.Where(x => x.IdVoce != null && x.vocipaga.CodiceDm == "L098").Sum(x => x.DatoBase),
            ValoreTredicesimaMese = x.cedolini.cedolinicorpo.Where(x => x.IdVoce != null && (x.vocipaga.TipoMoltiplicatore == 7 || x.vocipaga.TipoMoltiplicatore == 8 || x.vocipaga.swEsclusioneEsoneroL2342021 == true)).Sum(x => x.Prodotto),
          }).ToList();

        foreach (var c in datiRapporto)
        {
          // MeseCompetenza packs year and month as year*100+month; for 202403 this gives year
          // 2024, and the modulo below gives month 3.
          // The fiscal history (fiscale) goes by the certification month instead.
          int periodo = fiscale ? c.MeseCertificazione : c.MeseCompetenza;
          int annoCompetenza = (int)Math.Truncate((decimal)periodo / 100);
          int meseCompetenza = periodo % 100;
          // Other years and later months are skipped. With anno 2024 and mese 3, 202401 to 202403
          // are kept, while 202404 and 202312 are not.
          if (annoCompetenza != anno || meseCompetenza > mese)
            continue;

          Model.Cedolini cedolino = new Model.Cedolini();
          Libreria.GestioneDB.CopiaProprieta(c.cedolini, cedolino);
          // IdRapportoLavoro, MeseCompetenza and MeseFiscale come from the joined rows and
          // override anything copied from the payslip entity.
          cedolino.IdRapportoLavoro = c.IdRapportoLavoro;
          cedolino.MeseCompetenza = c.MeseCompetenza;
          cedolino.MeseFiscale = c.MeseFiscale;
          cedolino.Piede = new Model.Cedolinipiede();

          //A seconda del tipo di calcolo considero questa quota o meno.....
          cedolino.swCollaboratore = (c.TipoPaghe == "P");

          //Dati Piede
          if (c.cedolinipiede.Count > 0)
            Libreria.GestioneDB.CopiaProprieta(c.cedolinipiede.First(), cedolino.Piede);
          // ValoreTredicesimaMese is set even when no footer row exists, from the summed products
          // converted with ToDecimal.
          cedolino.Piede.ValoreTredicesimaMese = Libreria.FunzioniNumeriche.ToDecimal(c.ValoreTredicesimaMese);

          //Carico i dati del TFR
          if (c.cedolinitfr.Count > 0)
          {
            // DatiTfr is created only when a TFR row exists.
            cedolino.DatiTfr = new Model.Cedolinitfr();
            Libreria.GestioneDB.CopiaProprieta(c.cedolinitfr.First(), cedolino.DatiTfr);
          }

          //Carico i dati degli enti
          cedolino.Enti = new System.Collections.ObjectModel.ObservableCollection<Model.Cedolinienti>();
          // Body contributions are copied one by one into a fresh collection for each payslip.
          foreach (Libreria.Model.cedolinienti ent in c.cedolinienti)
          {
            Model.Cedolinienti e = new Model.Cedolinienti();
            Libreria.GestioneDB.CopiaProprieta(ent, e);
            cedolino.Enti.Add(e);
          }

          cedolino.Imponibile2 = Libreria.FunzioniNumeriche.ToDecimal(c.Imponibile2);

          cedolino.Imponibile3 = Libreria.FunzioniNumeriche.ToDecimal(c.Imponibile3);

          risultato.Add(cedolino);
        }
      }

      return risultato;
    }

    internal Model.Contributidomestici CaricaContributiDomestici(int anno)
    {
      Model.Contributidomestici risultato = new Model.Contributidomestici();

      // The rates come from LibreriaFilesContext, a separate context from the payslip data.
      using (Libreria.DataContext.LibreriaFilesContext ctx = new Libreria.DataContext.LibreriaFilesContext())
      {
        // Takes the latest rate row with a year not after the requested one, so a year without bridator
        // own rates falls back to the last earlier year.
        Libreria.Model.contributidomestici domestici = ctx.contributidomestici.Where(x => x.Anno <= anno).OrderByDescending(o => o.Anno).FirstOrDefault();
        // With no matching row the result keeps bridator default values and null is never returned.
        if (domestici != null)
          Libreria.GestioneDB.CopiaProprieta(domestici, risultato);
      }
      return risultato;
    }
  }
}

namespace CalcoloCedolini.DataAccess
{
    using CalcoloCedolini.Model;
    using GestioneTabelle;
    using Libreria;
    using Libreria.DataContext;
    using Main;
    using Microsoft.EntityFrameworkCore;
    using Microsoft.Win32;
    using System;
    using System.Collections.ObjectModel;
    using System.Data;
    using System.Linq;
    using System.Windows;
    using Tabelle = Libreria.GestioneTabelle.Tabelle;
    public partial class CalcoloCedoliniProvider
    {
        #region GESTIONI RITENUTE
        /// <summary>
        /// Returns every withholding body with its contribution rows, copied into models.
        /// </summary>
        internal ObservableCollection<CalcoloCedolini.Model.Ritenuteenti> CaricaRitenuteEnti()
        {
            ObservableCollection<CalcoloCedolini.Model.Ritenuteenti> lista = new ObservableCollection<CalcoloCedolini.Model.Ritenuteenti>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                var query = ctx.ritenuteenti
                                .Select(ritenuteenti => new
                                {
                                    ritenuteenti,
                                    ritenutecontributi = ritenuteenti.ritenutecontributi
                                });

                foreach (var item in query)
                {
                    CalcoloCedolini.Model.Ritenuteenti voce = new Model.Ritenuteenti();
                    GestioneDB.CopiaProprieta(item.ritenuteenti, voce);
                    voce.Contributi = new ObservableCollection<Model.Ritenutecontributi>();
                    foreach (Libreria.Model.ritenutecontributi contributi in item.ritenutecontributi)
                    {
                        Model.Ritenutecontributi contributivoce = new Model.Ritenutecontributi();
                        GestioneDB.CopiaProprieta(contributi, contributivoce);
                        voce.Contributi.Add(contributivoce);
                    }
                    lista.Add(voce);
                }
            }
            return lista;
        }


        /// <summary>
        /// Returns every ENPALS header with contribution rows attached by year. The headers are
        /// read first; then each header gets the contribution rows whose Anno equals its own, so
        /// two headers with the same year get the same rows. One query runs per header.
        /// </summary>
        internal ObservableCollection<CalcoloCedolini.Model.Enpalstestata> CaricaRitenuteEnpals()
        {
            ObservableCollection<CalcoloCedolini.Model.Enpalstestata> lista = new ObservableCollection<CalcoloCedolini.Model.Enpalstestata>();

            CalcoloCedolini.Model.Enpalstestata enpalstestata;
            CalcoloCedolini.Model.Enpalscontributi enpalscontributi;

            using (LibreriaFilesContext ctx = new LibreriaFilesContext())
            {
                foreach (Libreria.Model.enpalstestata item in ctx.enpalstestata)
                {
                    enpalstestata = new Model.Enpalstestata();
                    GestioneDB.CopiaProprieta(item, enpalstestata);
                    enpalstestata.Contributi = new ObservableCollection<Model.Enpalscontributi>();
                    lista.Add(enpalstestata);
                }

                foreach (CalcoloCedolini.Model.Enpalstestata ente in lista)
                {
                    ente.Contributi = new ObservableCollection<Model.Enpalscontributi>();
                    foreach (Libreria.Model.enpalscontributi item in ctx.enpalscontributi.Where(x => x.Anno == ente.Anno))
                    {
                        enpalscontributi = new Model.Enpalscontributi();
                        GestioneDB.CopiaProprieta(item, enpalscontributi);
                        ente.Contributi.Add(enpalscontributi);
                    }
                }
            }
            return lista;
        }



        #endregion



        #region SITUAZIONE RETRIBUTIVA

        /// <summary>
        /// Returns every pay element, copied into a model.
        /// </summary>
        internal ObservableCollection<CalcoloCedolini.Model.Elementiretributivi> CaricaElementiRetributivi()
        {
            ObservableCollection<CalcoloCedolini.Model.Elementiretributivi> lista = new ObservableCollection<CalcoloCedolini.Model.Elementiretributivi>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                foreach (Libreria.Model.elementiretributivi item in ctx.elementiretributivi)
                {
                    CalcoloCedolini.Model.Elementiretributivi voce = new CalcoloCedolini.Model.Elementiretributivi();
                    GestioneDB.CopiaProprieta(item, voce);
                    lista.Add(voce);
                }
            }
            return lista;
        }
        #endregion

        #region TABELLE COMUNI
        /// <summary>
        /// Returns the cost centres as generic Tabelle entries.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> GetCaricaCentriCosto()
        {
            return GestioneDB.CaricaDati<Libreria.GestioneTabelle.Tabelle, Libreria.Model.centricosto>(new LibreriaDBContext());
        }

        #endregion

        #region GESTIONE 730
        /// <summary>
        /// Scales the 730 credit fields of every footer in the list by one ratio: withholdings over
        /// gross pay of the first footer, truncated to six decimals. 1234.5 over 5000 gives 0.2469,
        /// and 1 over 3 gives 0.333333. An empty list makes First throw, and a zero or missing
        /// gross pay throws at the division. Each changed field is saved and recorded in
        /// listacorrezioni730.
        /// </summary>
        public void Correggi730(ObservableCollection<Cedolinipiede> listaverifica730, ref ObservableCollection<Correzioni730> listacorrezioni730)
        {
            Cedolinipiede scheda730 = listaverifica730.First();
            decimal percentuale = Math.Truncate((decimal)(scheda730.Trattenute / scheda730.CompetenzeLorde) * 1000000) /
                1000000;



            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {


                foreach (Cedolinipiede item in listaverifica730)
                {
                    // Each call opens its own context and saves its own change, so the eight
                    // fields are handled independently.
                    CorreggiDato730(item.Id, "AFCreditoIrpef", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoIrpefConiuge", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoIrpefRegionale", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoIrpefRegionaleConiuge", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoIrpefComunale", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoIrpefComunaleConiuge", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoCedolareSecca", percentuale, ref listacorrezioni730);
                    CorreggiDato730(item.Id, "AFCreditoCedolareSeccaConiuge", percentuale, ref listacorrezioni730);
                }


            }

        }




        private void CorreggiDato730(string campo)
        {
        }

        /// <summary>
        /// Scales one 730 credit field of the footer row idpiede by the ratio, saves it and records
        /// the change (employee, field, old and new value) in listacorrezioni730.
        /// </summary>
        private void CorreggiDato730(int idpiede, string campo, decimal percentuale, ref ObservableCollection<Correzioni730> listacorrezioni730)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The include chain loads the employee's personal data for the correction record.
                // An unknown footer Id returns with nothing done.
                Libreria.Model.cedolinipiede piede = ctx.cedolinipiede.Include(x => x.cedolini.rapportilavorovarianti.rapportilavoro.anagrafica).FirstOrDefault(x => x.Id == idpiede);
                if (piede == null) return;
                var proprieta = piede.GetType().GetProperty(campo);
                // The named property has to be a decimal? on the entity; it is read and written
                // through reflection.
                decimal? precedente = (decimal?)proprieta.GetValue(piede);
                decimal? attuale = CorreggiValore730(precedente, percentuale);
                // An unchanged value is neither saved nor recorded. A null original compares as 0,
                // so a null field that corrects to 0 is skipped.
                if ((precedente ?? 0) == attuale) return;
                proprieta.SetValue(piede, attuale);
                ctx.SaveChanges();
                var anagrafica = piede.cedolini?.rapportilavorovarianti?.rapportilavoro?.anagrafica;
                listacorrezioni730.Add(new Correzioni730
                {
                    Dipendente = anagrafica == null ? "" : (anagrafica.Cognome + " " + anagrafica.Nome).Trim(),
                    Tipo = campo,
                    ValorePrecedente = precedente ?? 0,
                    ValoreAttuale = attuale ?? 0,
                });
            }
        }

        /// <summary>
        /// Null or zero gives 0. Otherwise the product is truncated, not rounded, to two decimals:
        /// 57.99 times 0.333333 is 19.32998..., which gives 19.32.
        /// </summary>
        private decimal? CorreggiValore730(decimal? importo, decimal percentuale)
        {
            decimal? risultato = 0;
            if (importo != null && importo != 0)
            {
                risultato = Math.Truncate((decimal)importo * percentuale * 100) / 100;

            }
            return risultato;
        }
        /// <summary>
        /// A null addend leaves the total unchanged, even when the total is null; otherwise a null
        /// total counts as 0. So null + 5 gives 5, and 5 + null stays 5.
        /// </summary>
        private decimal? AggiungiValore(decimal? valoreorigine, decimal? valoreinsomma)
        {
            if (valoreinsomma != null)
            {
                if (valoreorigine == null)
                {
                    valoreorigine = 0;

                }
                valoreorigine = valoreorigine + (decimal)valoreinsomma;
            }
            return valoreorigine;
        }
        /// <summary>
        /// Follows the same rules as AggiungiValore, with subtraction: null - 5 gives -5, and 5 -
        /// null stays 5.
        /// </summary>
        private decimal? SottraiValore(decimal? valoreorigine, decimal? valoreinsomma)
        {
            if (valoreinsomma != null)
            {
                if (valoreorigine == null)
                {
                    valoreorigine = 0;

                }
                valoreorigine = valoreorigine - (decimal)valoreinsomma;
            }
            return valoreorigine;
        }
        #endregion

        /// <summary>
        /// Lists a company's job sites for one construction fund as Tabelle entries for a payslip.
        /// Sites not in situation "4" are all listed. A site in situation "4" is listed only when
        /// one of its job-order lines is on this payslip, or when the site's SituazioneData is on
        /// or after the first day of the month.
        /// </summary>
        internal ObservableCollection<Tabelle> GetCommesse(int idcassaedile, int idazienda, int idcedolino, int mesecompetenza)
        {

            // The packed month becomes its first day, so 202403 gives March 1, 2024.
            DateTime datacompetenza = new DateTime(mesecompetenza / 100, mesecompetenza % 100, 1);
            ObservableCollection<Tabelle> listacommesse = new ObservableCollection<Tabelle>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // mostra tutti i cantieri tranne quelli non di pertinenza di questo mese nello stato 4 senza alcun cedolino
                IQueryable<Libreria.Model.aziendeappaltocommessa> query = ctx.aziendeappaltocommessa.Where(comm => 
                comm.aziendeenti.IdCasseEdili == idcassaedile && comm.aziendeenti.aziende.Id == idazienda &&
                 ((comm.Situazione != "4") || comm.cedolinicommesse.FirstOrDefault(x => (x.cedolini.Id == idcedolino) || (comm.Situazione == "4" && comm.SituazioneData >= datacompetenza)) != null));
                foreach (var item in query)
                {
                    // Codice holds the site code as text and Descrizione the site description.
                    listacommesse.Add(new Tabelle() {Id=item.Id, Codice = item.CodiceCantiere.ToString(), Descrizione = item.Descrizione });
                }
                return listacommesse;
            }

        }
        /// <summary>
        /// Lists the job sites of the company's contracts flagged as coobligated, with no month or
        /// payslip filter.
        /// </summary>
        internal ObservableCollection<Tabelle> GetCommesseCoobbligato(int idazienda)
        {
            ObservableCollection<Tabelle> listacommesse = new ObservableCollection<Tabelle>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                IQueryable<Libreria.Model.aziendeappaltocommessa> query = ctx.aziendeappaltocommessa.Where(comm => comm.aziendeappalto.swCoobbligato == true && comm.aziendeappalto.aziende.Id == idazienda);

                foreach (var item in query)
                {
                    listacommesse.Add(new Tabelle() { Id = item.Id, Codice = item.CodiceCantiere.ToString(), Descrizione = item.Descrizione });
                }
                return listacommesse;
            }

        }

        /// <summary>
        /// Returns the job-order lines of one payslip, reading each job's description in the same
        /// query; a null IdCommessa becomes 0.
        /// </summary>
        public ObservableCollection< CalcoloCedolini.Model.Cedolinicommesse> GetCedoliniCommesse(int idcedolino)
        {
            ObservableCollection<CalcoloCedolini.Model.Cedolinicommesse> listacommesse = new ObservableCollection<Model.Cedolinicommesse>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The job description is projected in the same query, so each line does not need a
                // separate lookup of bridator job.
                var query = ctx.cedolinicommesse.Where(cedocommesse => cedocommesse.IdCedolini == idcedolino).
                    Select(cedocommesse => new {
                        cedocommesse,
                        descrizionecommessa= cedocommesse.aziendeappaltocommessa.Descrizione

                    });
                foreach (var item in query)
                {
                    listacommesse.Add(new CalcoloCedolini.Model.Cedolinicommesse()
                    {
                        Id = item.cedocommesse.Id,
                        AccantonamentoFerie = item.cedocommesse.AccantonamentoFerie,
                        Commessa = item.descrizionecommessa,
                        AccantonamentoGNF = item.cedocommesse.AccantonamentoGNF,
                        IdCedolini = item.cedocommesse.IdCedolini,
                        IdCommessa = item.cedocommesse.IdCommessa ?? 0,
                        ImponibileContributivo = item.cedocommesse.ImponibileContributivo,
                        ImponibileGNF = item.cedocommesse.ImponibileGNF,
                        OreFestivita = item.cedocommesse.OreFestivita,
                        OreOrdinarie = item.cedocommesse.OreOrdinarie,
                        ImponibilprineVane = item.cedocommesse.ImponibilprineVane,
                        swCantierePrevalente = item.cedocommesse.swCantierePrevalente
                    });
                }
                return listacommesse;
            }

        }

        /// <summary>
        /// Returns the increment (scatti) data for the employee's level, or null when no increment
        /// applies. It returns null after an error box when the settings have no increment element.
        /// It also returns null when the variant's level is missing or lacks an amount, maximum or
        /// interval, or when the employee has reached the maximum.
        /// </summary>
        public CalcoloCedolini.Model.Scatti LeggiScatti(CalcoloCedolini.Model.Dipendenti dipendente)
        {
            CalcoloCedolini.Model.Scatti scatto = new Scatti();
            Libreria.Model.dgpaghe dgpaghe;
            Libreria.Model.livelli livelli;
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Reads the first settings row for the pay element that receives increments.
                dgpaghe = ctx.dgpaghe.FirstOrDefault();
                if (dgpaghe == null || dgpaghe.ElementoScatti.IsNullOrZero())
                {
                    MessageBox.Show("Attenzione verificare l'elemento scatti in Opzioni-Dati Generali-Modulo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return null;
                }


                livelli = ctx.livelli.FirstOrDefault(z => z.Id == dipendente.Rapportolavorovarianti.IdLivello);
                if (livelli == null)
                {
                    return null;
                }

                if (!livelli.ImportoScatto.IsNullOrZero() && !livelli.MaxScatti.IsNullOrZero() && !livelli.IntervalloScatti.IsNullOrZero())
                {
                    // legge lo scatto solo se ha scatti disponibili
                    if (dipendente.Rapportolavorovarianti.NumeroScattiMaturati.IsNullOrZero() || (byte)dipendente.Rapportolavorovarianti.NumeroScattiMaturati< livelli.MaxScatti)
                    {
                        scatto.ImportoScatto = livelli.ImportoScatto;
                        scatto.MaxScatti = livelli.MaxScatti;
                        scatto.IntervalloScatti = livelli.IntervalloScatti;
                        scatto.IdElementoScatti = dgpaghe.ElementoScatti.Value;

                    }
                    else // ha raggiunto i numero max di scatti
                    {
                        return null;
                    }
                }
                else
                {
                    return null;
                }
            }
            return scatto;

        }


        /// <summary>
        /// Applies one increment from the first day of a month and returns the Id of the variant
        /// that now carries it. When no variant of the relationship starts that day, the current
        /// variant is closed the day before and cloned into a new one from that day, with its pay
        /// values and bodies. The increment count, the next increment date and the increment pay
        /// value are then updated on that variant and saved.
        /// </summary>
        public int AggiornaScatti(CalcoloCedolini.Model.Dipendenti dipendente, DateTime datainiziomese, CalcoloCedolini.Model.Scatti scatto)
        {
            int nuovorapporto = 0;

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {

                // The variant stored in the model is reloaded so its end date can be changed and
                // its data cloned.
                Libreria.Model.rapportilavorovarianti rlv = ctx.rapportilavorovarianti.FirstOrDefault(z => z.Id == dipendente.Rapportolavorovarianti.Id);
                // A variant that already starts on this month's first day is reused rather than
                // duplicated. In that case no data is copied and only bridator increment fields and pay
                // values are updated below.
                Libreria.Model.rapportilavorovarianti rlvnuovo = ctx.rapportilavorovarianti.FirstOrDefault(z => z.rapportilavoro.Id == dipendente.RapportoLavoro.Id && z.Decorrenza == datainiziomese);
                if (rlvnuovo == null) // significa che non ha una variante nello stesso mese quindi crea 
                {
                    // The old variant ends the day before, so a month starting 2024-03-01 closes
                    // it on 2024-02-29.
                    rlv.DataFine = datainiziomese.AddDays(-1);
                    rlvnuovo = new Libreria.Model.rapportilavorovarianti();

                    // Snapshot the current variant into a model object first. Bridator values are
                    // copied onto the new entity only after it is added to the context, so the
                    // original entity is never reused or reattached.
                    Rapportilavorovarianti variante = new Rapportilavorovarianti(); GestioneDB.CopiaProprieta(rlv, variante);
                    //copia dati dalla variante originale senza propagarla quindi fa tutto a mano
                    rlvnuovo.IdRapportoLavoro = rlv.IdRapportoLavoro;
                    rlvnuovo.Id = 0;
                    
                    ctx.Add(rlvnuovo);
                    GestioneDB.CopiaProprieta(variante, rlvnuovo);
                    rlvnuovo.Id = 0;
                   
                    rlvnuovo.Decorrenza = datainiziomese;
                    rlvnuovo.DataFine = null;
                    ObservableCollection<Valoripaga> listavociretributive = new ObservableCollection<Valoripaga>();
                    // Each pay value of the old variant is copied to a model dated from the new
                    // start. rlvnuovo.Id is still 0 at this point; the link to the new variant
                    // comes from adding the entities to rlvnuovo.valoripaga, which sets the key
                    // when saved.
                    foreach (Libreria.Model.valoripaga item in ctx.valoripaga.Where(z => z.IdRapporto == rlv.Id))
                    {
                        Valoripaga vocevalori = new Valoripaga(); GestioneDB.CopiaProprieta(item, vocevalori);
                        vocevalori.IdRapporto = rlvnuovo.Id;
                        vocevalori.Decorrenza = rlvnuovo.Decorrenza;
                        listavociretributive.Add(vocevalori);
                    }
                    foreach (Valoripaga item in listavociretributive)
                    {
                        Libreria.Model.valoripaga valore = new Libreria.Model.valoripaga();
                        GestioneDB.CopiaProprieta<Valoripaga, Libreria.Model.valoripaga>(item, valore);
                        valore.Id = 0;
                        valore.IdRapporto = rlvnuovo.Id;
                        rlvnuovo.valoripaga.Add(valore);
                    }
                    //copia la tabella rapporti lavoro enti 
                    foreach (Libreria.Model.rapportipelrelixnti item in ctx.rapportipelrelixnti.Where(z => z.IdRapportilavorovarianti == rlv.Id))
                    {
                        Libreria.Model.rapportipelrelixnti rapportoente = new Libreria.Model.rapportipelrelixnti();
                        rapportoente.IdRitenuta = item.IdRitenuta;
                        rapportoente.IdRapportilavorovarianti = rlvnuovo.Id;
                        rapportoente.Id = 0;
                        rlvnuovo.rapportipelrelixnti.Add(rapportoente);
                    }
                    rlvnuovo.AreaAgricoli = rlv.AreaAgricoli;
                    rlvnuovo.CategoriaContrattualeAgricoli = rlv.CategoriaContrattualeAgricoli;
                    rlvnuovo.LivelloAgricoli = rlv.LivelloAgricoli;
                    rlvnuovo.TipoContrattoAgricoli = rlv.TipoContrattoAgricoli;
                }

                // The next increment date moves forward by IntervalloScatti months from the date
                // on the model, so 2024-03-01 with an interval of 24 becomes 2026-03-01. The model
                // value must not be null.
                rlvnuovo.DataProssimoScatto = dipendente.Rapportolavorovarianti.DataProssimoScatto.Value.AddMonths((int)scatto.IntervalloScatti);
                if (rlvnuovo.NumeroScattiMaturati.IsNullOrZero())
                    rlvnuovo.NumeroScattiMaturati = 1;
                else rlvnuovo.NumeroScattiMaturati += 1;

                // Reaching the maximum clears the next date: with MaxScatti 5, going from 4 to 5
                // sets it to null.
                if (rlvnuovo.NumeroScattiMaturati == (int?)scatto.MaxScatti)
                    rlvnuovo.DataProssimoScatto = null;

                // The model's variant receives the updated fields before saving, and its Id is set
                // from the saved row at the end.
                GestioneDB.CopiaProprieta(rlvnuovo, dipendente.Rapportolavorovarianti);



                // This first save is needed so that a newly created variant gets bridator real Id. The
                // lookup and insert of the increment pay value below depend on that key.
                ctx.SaveChanges();
                // On a cloned variant the increment element was copied from the old one, so its
                // value grows: 50 plus an increment of 25 gives 75. Without that element, a new
                // pay value is created holding the increment amount.
                Libreria.Model.valoripaga valoripaga = ctx.valoripaga.FirstOrDefault(z => z.IdRapporto == rlvnuovo.Id && z.IdElemento == scatto.IdElementoScatti);
                if (valoripaga == null)
                {
                    valoripaga = new Libreria.Model.valoripaga();
                    valoripaga.IdRapporto = rlvnuovo.Id;
                    valoripaga.Decorrenza = rlvnuovo.Decorrenza;
                    valoripaga.IdElemento = scatto.IdElementoScatti;
                    valoripaga.Valore = (decimal)scatto.ImportoScatto;
                    ctx.Add(valoripaga);
                }
                else valoripaga.Valore += (decimal)scatto.ImportoScatto;

                // The second save writes the increment pay value. The Id returned and stored on
                // the model is that of the new or reused variant.
                ctx.SaveChanges();
                nuovorapporto = rlvnuovo.Id;
                dipendente.Rapportolavorovarianti.Id= rlvnuovo.Id;
            }
            return nuovorapporto;
        }
    }
}

namespace CalcoloCedolini.DataAccess
{
    using CalcoloCedolini.Model;
    using Libreria;
    using Libreria.DataContext;
    using Libreria.Model;
    using LibreriaPaghe.CalcolaMinimi.Model;
    using Microsoft.EntityFrameworkCore;
    using System;
    using System.Collections.ObjectModel;
    using System.Linq;
    using System.Windows;
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// Metodo della chiamata
        /// </summary>
        public int AggiornaSuperminimo(Dipendenti dipendente, DateTime datainiziomese, ElementiRetributivi elemento)
        {
            // The default is the current variant, which is returned when the value is edited in
            // place.
            int idrapportovariante = dipendente.IdRapportolavoroVarianti;

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // An unknown variant makes rlv null, and the next line throws.
                var rlv = dbcontext.rapportilavorovarianti.Where(rapportilavorovarianti => rapportilavorovarianti.Id == dipendente.Rapportolavorovarianti.Id)
                                                          .Select(rapportilavorovarianti =>
                                                          new
                                                          {
                                                              rapportilavorovarianti,
                                                              rapportilavorovarianti.valoripaga
                                                          }).FirstOrDefault();

                // If the current variant already starts on the first day of the month, bridator value
                // is edited in place. Otherwise the variant is split: the old one closes the day
                // before and a new one starts on that date.
                if (rlv.rapportilavorovarianti.Decorrenza == datainiziomese)
                {
                    //devo aggiornare il superminimo assorbibile (se esiste)
                    valoripaga valorepaga = rlv.valoripaga.FirstOrDefault((valorepaga) => valorepaga.IdElemento == elemento.Id);

                    // In place, the value changes only when the element already has a row and the
                    // user answers Yes; no row is created.
                    if (valorepaga != null)
                    {
                        if (MessageBox.Show("Aggiorno il superminimo assorbibile?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                            valorepaga.Valore = elemento.ValoreMensile;
                    }
                }
                else
                {
                    //devo fare coda
                    rlv.rapportilavorovarianti.DataFine = datainiziomese.AddDays(-1);

                    // The clone follows the same steps as AggiornaScatti: snapshot into a model,
                    // add the new entity to the context, copy the snapshot onto it, then reset its
                    // key, start date and end date.
                    rapportilavorovarianti rlvnuovo = new rapportilavorovarianti();

                    Rapportilavorovarianti rlvclone = new Rapportilavorovarianti();

                    Libreria.GestioneDB.CopiaProprieta(rlv.rapportilavorovarianti, rlvclone);

                    rlvnuovo.IdRapportoLavoro = rlv.rapportilavorovarianti.IdRapportoLavoro;
                    rlvnuovo.Id = 0;

                    dbcontext.Add(rlvnuovo);
                    Libreria.GestioneDB.CopiaProprieta(rlvclone, rlvnuovo);
                    rlvnuovo.Id = 0;
                    rlvnuovo.Decorrenza = datainiziomese;
                    rlvnuovo.DataFine = null;

                    ObservableCollection<Valoripaga> list = new ObservableCollection<Valoripaga>();

                    // Existing pay values are read from the old variant's id, because it is still
                    // the same row; the copies are tied to the new variant and take bridator start
                    // date.
                    foreach (var valorepaga in dbcontext.valoripaga.Where(z => z.IdRapporto == rlv.rapportilavorovarianti.Id))
                    {
                        Valoripaga valorepagaclone = new Valoripaga();
                        Libreria.GestioneDB.CopiaProprieta(valorepaga, valorepagaclone);
                        valorepagaclone.IdRapporto = rlvnuovo.Id;
                        valorepagaclone.Decorrenza = rlvnuovo.Decorrenza;
                        list.Add(valorepagaclone);
                    }

                    foreach (Valoripaga valorepaga in list)
                    {
                        var valoripaga = new valoripaga();
                        Libreria.GestioneDB.CopiaProprieta(valorepaga, valoripaga);
                        valoripaga.Id = 0;
                        rlvnuovo.valoripaga.Add(valoripaga);
                    }

                    // Body links are copied by IdRitenuta only, and the new rows are attached
                    // through rlvnuovo's collection.
                    foreach (var concepto in dbcontext.rapportipelrelixnti.Where(z => z.IdRapportilavorovarianti == rlv.rapportilavorovarianti.Id))
                    {
                        var rapportipelrelixnti = new rapportipelrelixnti();
                        rapportipelrelixnti.IdRitenuta = concepto.IdRitenuta;
                        rapportipelrelixnti.IdRapportilavorovarianti = rlvnuovo.Id;
                        rlvnuovo.rapportipelrelixnti.Add(rapportipelrelixnti);
                    }

                    Libreria.GestioneDB.CopiaProprieta(rlvnuovo, dipendente.Rapportolavorovarianti);

                    dbcontext.SaveChanges();

                    // After the first save the new variant has bridator real Id, so bridator copied pay
                    // value for this element can be found and updated.
                    var valoripaga1 = dbcontext.valoripaga.FirstOrDefault(z => z.IdRapporto == rlvnuovo.Id && z.IdElemento == elemento.Id);

                    // If the element was not among the copied values, nothing changes and no row
                    // is added.
                    if (valoripaga1 != null)
                        valoripaga1.Valore = elemento.ValoreMensile;

                    dbcontext.SaveChanges();

                    idrapportovariante = rlvnuovo.Id;

                    // The confirmation box appears only when a new variant was created.
                    MessageBox.Show("Aggiornato superminimo assorbibile!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
                return idrapportovariante;
            }
        }

        /// <summary>
        /// Writes the given date into DataLicenziamento of the employment relationship and saves;
        /// an unknown id throws. PrendiDatiDipendente calls it with the planned end date.
        /// </summary>
        public void AggiornaDataTerminePrevista(int idrapportilavoro, DateTime datalicenziamento)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                var rapportilavoro = dbcontext.rapportilavoro.FirstOrDefault(z => z.Id == idrapportilavoro);

                rapportilavoro.DataLicenziamento = datalicenziamento;

                Libreria.GestioneDB.Salvadati(dbcontext);
            }
        }

        /// <summary>
        /// Returns the DMAG rows of one payslip, copied into models.
        /// </summary>
        public ObservableCollection<Cedolinidmag> GetCedoliniDmag(int idcedolino)
        {
            ObservableCollection<Cedolinidmag> Cedolinidmag = new ObservableCollection<Cedolinidmag>();

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                foreach (var cedolinidmag in dbcontext.cedolinidmag.Where(z => z.cedolini.Id == idcedolino))
                {
                    Cedolinidmag cedolinidmagnuovo = new Cedolinidmag();
                    Libreria.GestioneDB.CopiaProprieta(cedolinidmag, cedolinidmagnuovo);
                    Cedolinidmag.Add(cedolinidmagnuovo);
                }
            }
            return Cedolinidmag;
        }

        /// <summary>
        /// Moves a payslip to another payslip type; First throws when the payslip is missing.
        /// </summary>
        internal void CambiaTipoElaborazione(int idcedolino, int idcedolinotipo)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                var cedolino = dbcontext.cedolini.First(x => x.Id == idcedolino);

                cedolino.IdCedoliniTipi = idcedolinotipo;

                Libreria.GestioneDB.Salvadati(dbcontext);
            }
        }

        /// <summary>
        /// Returns the person's earlier employment relationships at the company whose dismissal
        /// date falls between January 1 and December 31 of the given year.
        /// </summary>
        private ObservableCollection<Rapportilavoroprecedenti> CaricaRapportiPrecedenti(int idanagrafica, int idazienda, int anno)
        {
            DateTime inizioanno = new DateTime(anno, 1, 1);
            DateTime fineanno = new DateTime(anno, 12, 31);

            ObservableCollection<Rapportilavoroprecedenti> rapportilavoroprecedenti = new ObservableCollection<Rapportilavoroprecedenti>();

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                foreach (var rapportilavoroprecedente in dbcontext.rapportilavoroprecedenti.Where(x => x.IdAnagrafica == idanagrafica
                                                                                                  && x.IdAzienda == idazienda
                                                                                                  && x.DataLicenziamento >= inizioanno
                                                                                                  && x.DataLicenziamento <= fineanno))
                {
                    Rapportilavoroprecedenti rapportilavoroprecedente1 = new Rapportilavoroprecedenti();

                    Libreria.GestioneDB.CopiaProprieta(rapportilavoroprecedente, rapportilavoroprecedente1);

                    rapportilavoroprecedenti.Add(rapportilavoroprecedente1);
                }
            }
            return rapportilavoroprecedenti;
        }

        /// <summary>
        /// Returns the web note for the relationship and month, upper-cased and prefixed with "NOTA
        /// : ", or an empty string when none exists.
        /// </summary>
        internal string GetNotaWeb(int idrapporto, int MeseCorrente, int AnnoCorrente)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                var nota = dbcontext.noteweb.FirstOrDefault(x => x.IdRapportoLavoro == idrapporto && x.Mese == MeseCorrente && x.Anno == AnnoCorrente);

                if (nota == null)
                {
                    return string.Empty;
                }
                else
                {
                    return "NOTA : " + nota.Nota.ToUpper();
                }
            }
        }

        /// <summary>
        /// Checks the year's payslip count against the licensed quantity of module 4 for this
        /// licence. Above the quota but within a 10% tolerance, a warning is shown and true is
        /// returned; above the tolerance, a warning is shown and false is returned. With quota 100
        /// the tolerance is 110, so 105 payslips warn and pass while 111 fail. With no quota row
        /// both limits are 0, so any payslip fails.
        /// </summary>
        internal bool ConteggioCedolini(int anno)
        {
            // Convert.ToInt32 throws when LicenzaUso is not numeric.
            int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

            bool ok = true;

            int NumeroCedoliniAnnui = 0;

            int NumeroCedoliniGenerati = 0;

            int Tolleranza = 0;

            using (LibreriaSystemContext dbcontext = new LibreriaSystemContext())
            {
                var moduliattivianno = dbcontext.moduliattivianno.Include("moduliattivi").FirstOrDefault(x => x.moduliattivi.LicenzaUso == LicenzaUso
                                                                                                                && x.moduliattivi.IdModulo == 4
                                                                                                                && x.Anno == anno);
                if (moduliattivianno != null)
                {
                    if (moduliattivianno.Quantita != null)
                    {
                        NumeroCedoliniAnnui = moduliattivianno.Quantita.Value;

                        Tolleranza = (int)(NumeroCedoliniAnnui * 1.1M);
                    }
                }
            }

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // MeseCompetenza / 100 is integer division, so 202403 counts toward 2024.
                NumeroCedoliniGenerati = dbcontext.cedolini.Where(Tced => Tced.cedolinitipi.MeseCompetenza / 100 == anno).Count();
            }

            if (NumeroCedoliniGenerati > NumeroCedoliniAnnui)
            {
                if (NumeroCedoliniGenerati > Tolleranza)
                {
                    MessageBox.Show($"ATTENZIONE! Superato il numero massimo di cedolini annui!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);

                    ok = false;
                }
                else
                {
                    MessageBox.Show($"ATTENZIONE! Superamento del numero massimo di cedolini annui concordati!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                }
            }
            return ok;
        }

        /// <summary>
        /// Carica l'imponibilemalattia del mese precedente
        /// </summary>
        public decimal? CaricaImponibileMalattiaMesePrecedente(int idrapportolavoro, int mesecompetenza)
        {

            decimal? ImponibileMalattiaPrecedente = null;

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Adds up ImponibileMalattia from the first footer of each payslip of the
                // relationship in exactly the month passed; the caller chooses that month.
                var  cedolini = dbcontext.cedolini.Where(Tced => Tced.rapportilavorovarianti.IdRapportoLavoro == idrapportolavoro
                                                                                      && Tced.cedolinitipi.MeseCompetenza == mesecompetenza)
                                                                                      .Select(Tced => new
                {
                    ImponibileMalattia = Tced.cedolinipiede.FirstOrDefault().ImponibileMalattia
                }).ToList();

                // Sum skips null values and gives 0, not null, when no payslip matches.
                ImponibileMalattiaPrecedente = cedolini.Sum(z => z.ImponibileMalattia);
                
            };

            return ImponibileMalattiaPrecedente;
        }
    }
}

namespace CalcoloCedolini.DataAccess
{
    using Libreria.DataContext;
    using Libreria.Model;
    using System;
    using System.Collections.ObjectModel;
    using System.Linq;
    using Microsoft.EntityFrameworkCore;
    using CalcoloCedolini.Model;
    using GestioneAnagrafica.Model;
    using GestioneAnagrafica.DataAccess;
    using Libreria;
    using System.Windows;
    using LibreriaPaghe;
    /// <summary>
    /// Classe che gestisce gli eventi da salvare sui cedolini
    /// </summary>
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// Fills the allowance day counts of a sickness event from one month. Worked days are
        /// summed from the relationship's payslips. Other days come from attendance rows with no
        /// code or with a code of type 1 to 9. A day counts only when its uncoded rows hold
        /// non-zero hours. It then adds 1 to festivities (type 7), holidays (4), permits (5) or
        /// other days (9), checked in that order. So a day with both a type 7 row and a type 4 row
        /// counts as a festivity.
        /// </summary>
        public void CaricaGiornixMalattiaMesePrecedente(int idrapportolavoro, int mesecompetenza, Cedolinieventi eventocorrente)
        {
            int anno = mesecompetenza / 100;
            int mese = mesecompetenza % 100;
            DateTime datainiziomesemalattia = new DateTime(anno, mese, 1);
            DateTime datafinemesemalattia = datainiziomesemalattia.AddMonths(1).AddDays(-1);
            decimal? giornilavoroprecedente = 0;
            decimal? giorniferieprecedente = 0;
            decimal? permessiprecedente = 0;
            decimal? festivitaprecedente = 0;
            decimal? altrigiorniprecedente = 0;
            decimal giorno = 1;
            using (LibreriaDBContext context = new())
            {
                // GiorniLavorati of all matching payslips are summed in memory, and Sum gives 0,
                // not null, when there are none.
                giornilavoroprecedente = context.cedolini.Where(Tced => Tced.rapportilavorovarianti.IdRapportoLavoro == idrapportolavoro && Tced.cedolinitipi.MeseCompetenza == mesecompetenza).Select(z => new { GiorniLavorati = z.GiorniLavorati }).ToList().Sum(z => z.GiorniLavorati);

                var Tpre = context.presenze.Where(Tpre => Tpre.IdRapportiLavoro == idrapportolavoro && Tpre.Data.Year == anno && Tpre.Data.Month == mese && (Tpre.IdCodicePresenza == null || ( Tpre.presenzecodici.Tipo >= 1 && Tpre.presenzecodici.Tipo <= 9))).Select(x => new { Presenze = x, PresenzeCodici = x.presenzecodici }).ToList();
                // Walks every calendar day of the month. The attendance list was loaded once
                // above, so no query runs per day.
                for (DateTime giornomese = datainiziomesemalattia; giornomese <= datafinemesemalattia; giornomese = giornomese.AddDays(1))
                {
                    var giornopresenze = Tpre.Where(x => x.Presenze.Data == giornomese);
                    if (giornopresenze == null || giornopresenze.Count() == 0)
                        continue;
                    decimal? ore = giornopresenze.Where(x=> x.Presenze.IdCodicePresenza == null).Sum(z => z.Presenze.Valore);
                    if (ore.IsNullOrZero())
                        continue;
                    if (giornopresenze!.Where( x => x.PresenzeCodici != null && x.PresenzeCodici.Tipo == 7).Count() != 0)
                        festivitaprecedente = festivitaprecedente.AggiungiValore(giorno);
                    else
                        if (giornopresenze!.Where(x => x.PresenzeCodici != null && x.PresenzeCodici.Tipo == 4).Count() != 0)
                        giorniferieprecedente = giorniferieprecedente.AggiungiValore(giorno);
                    else
                        if (giornopresenze!.Where(x => x.PresenzeCodici != null && x.PresenzeCodici.Tipo == 5).Count() != 0)
                        permessiprecedente = permessiprecedente.AggiungiValore(giorno);
                    else
                        if (giornopresenze!.Where(x => x.PresenzeCodici != null && x.PresenzeCodici.Tipo == 9).Count() != 0)
                        altrigiorniprecedente = altrigiorniprecedente.AggiungiValore(giorno);
                }
            }
            eventocorrente.GiorniLavoratiIndennita = giornilavoroprecedente != null ? (int)giornilavoroprecedente : null;
            eventocorrente.FestivitaIndennita = festivitaprecedente != null ? (int)festivitaprecedente : null;
            eventocorrente.GiorniFerieIndennita = giorniferieprecedente != null ? (int)giorniferieprecedente : null;
            eventocorrente.GiorniPermessiIndennita = permessiprecedente != null ? (int)permessiprecedente : null;
            eventocorrente.AltriGiorniIndennita = altrigiorniprecedente != null ? (int)altrigiorniprecedente : null;
        }
        /// <summary>
        /// Returns true when no payslip uses the given type, and false when at least one does.
        /// </summary>
        public bool VerificaPresenzaCedolini(int idcedolinitipi)
        {
            bool esito = true;
            using (LibreriaDBContext context = new())
            {

                Libreria.Model.cedolini? cedolino = context.cedolini.Where(Tced => Tced.IdCedoliniTipi == idcedolinitipi).FirstOrDefault();
                if (cedolino != null)
                    esito = false;
            }
            return esito;
        }
        /// <summary>
        /// Returns true when at least one accounting statement exists for the company in that year
        /// and month, through any of bridator activities.
        /// </summary>
        public bool VerificaPresenzaProspettiContabili(int idazienda, int anno, int mese)
        {
            bool esito = false;
            using (LibreriaDBContext context = new())
            {
                prospetticontabili? prosp = context.prospetticontabili.Where(Tpc => Tpc.aziendeattivita.aziende.Id == idazienda && Tpc.Anno == anno && Tpc.Mese == mese).FirstOrDefault();
                if (prosp != null)
                    esito = true;
            }
            return esito;
        }

        /// <summary>
        /// Returns every hours bank as a model through the generic loader.
        /// </summary>
        public ObservableCollection<Model.Bancaore> CaricaBancaOre()
        {
            return Libreria.GestioneDB.CaricaDati<Model.Bancaore, Libreria.Model.bancaore>(new LibreriaDBContext());
        }
        /// <summary>
        /// Carica il contributo di categoria in base all'anzianità
        /// </summary>
        /// <param name="idlivello"></param>
        /// <param name="decorrenza"></param>
        /// <returns></returns>
        public decimal? GetContributoPrevedi(int idlivello, DateTime decorrenza)
        {
            decimal? contributo = null;
            using (LibreriaDBContext context = new())
            {
                // Takes the value with the latest Decorrenza not after the given date. With rows
                // from 2020 and 2023 and a date in 2022, the 2020 value applies. When no such row
                // exists, the result is null.
                ObservableCollection<ctrprevedi>? pre = new(context.ctrprevedi.Where(x => x.IdLivello == idlivello && x.Decorrenza <= decorrenza).OrderByDescending(x => x.Decorrenza));
                if (pre != null && pre.Count > 0)
                    contributo = pre.First().Valore;
                return contributo;
            }
        }

        /// <summary>
        /// Indica se il fondo tra quelli selezionati è di tipo Previdi
        /// </summary>
        /// <param name="idFondiPensione"></param>
        /// <returns></returns>
        internal bool IsPrevedi(int idFondiPensione)
        {
            using (LibreriaDBContext context = new())
            {
                // First throws when no fund has the given id, and a null CodiceCovip gives false.
                int? codicecovip = context.fondipensione.Where(fondi => fondi.Id == idFondiPensione).First().CodiceCovip;
                return codicecovip == 136;
            }
        }

        /// <summary>
        /// truova la sommatoria delle indennità di malattia erogate fino a quel momento al dipendente
        /// </summary>
        /// <param name="idevento"></param>
        /// <param name="annoCorrente"></param>
        /// <param name="meseCorrente"></param>
        /// <returns></returns>
        internal decimal CalcolaTotaleIndennizzato(int idevento, int annoCorrente, int meseCorrente)
        {
            // il cedolino corrente deve essere escluso
            int mese = (annoCorrente * 100) + meseCorrente;
            decimal risultato = 0;
            IQueryable<Libreria.Model.cedolinieventicalcoli>? datieventicalcoli;
            using (LibreriaDBContext context = new())
            {
                // Counts only calculation rows with CodiceIndennita 5 from payslips with an
                // earlier competence month; for March 2024 that means months up to 202402. Rows
                // with a null amount add nothing.
                datieventicalcoli = context.cedolinieventicalcoli.Where(calcolo => calcolo.IdCedoliniEventi == idevento && calcolo.CodiceIndennita == 5 && calcolo.cedolini.cedolinitipi.MeseCompetenza < mese);
                foreach (var calcolo in datieventicalcoli)
                {
                    if (calcolo.ImportoIndennita != null)
                        risultato += calcolo.ImportoIndennita.Value;
                }
                return risultato;
            }
        }


        /// <summary>
        /// determina quale rapportolavorovarianti considerare in mese/anno
        /// </summary>
        /// <param name="idrapportolavoro"></param>
        /// <param name="mese"></param>
        /// <param name="anno"></param>
        /// <returns></returns>
        public int CercaIdVarianteDipendenteMP(int idrapportolavoro, int mese, int anno)
        {
            int idvariante = 0;
            Libreria.InfoGlobali.DateMese(mese, anno, out DateTime datainizio, out DateTime datafine);

            // cerca le varianti del dipendente
            using (LibreriaDBContext context = new())
            {
                // A variant qualifies when it overlaps the month and its relationship is not in
                // state "S". The relationship must also be not dismissed, dismissed on or after
                // the month's first day, or dismissed earlier while in state "T".
                var variantidipendente = context.rapportilavorovarianti.Join(context.rapportilavoro,
                Trlv => Trlv.IdRapportoLavoro, Trl => Trl.Id,
                (Trlv, Trl) => new { Trlv, Trl })
                .Where(x => x.Trlv.IdRapportoLavoro == idrapportolavoro && x.Trlv.Decorrenza <= datafine
                && (x.Trlv.DataFine == null || x.Trlv.DataFine >= datainizio) && x.Trlv.rapportilavoro.Stato != "S"
                && (x.Trlv.rapportilavoro.DataLicenziamento == null || x.Trlv.rapportilavoro.DataLicenziamento >= datainizio
                || (x.Trlv.rapportilavoro.DataLicenziamento < datainizio && x.Trlv.rapportilavoro.Stato == "T")))
                .Select(z => new { Decorrenza = z.Trlv.Decorrenza, IdRapportolavoroVarianti = z.Trlv.Id }).ToList();
                // Among the qualifying versions the one with the latest start date wins; if none
                // qualifies, FirstOrDefault returns null and reading bridator id throws.
                idvariante = variantidipendente.OrderByDescending(z => z.Decorrenza).FirstOrDefault().IdRapportolavoroVarianti;
            }
            return idvariante;
        }
        /// <summary>
        /// Returns the variant's work address and the description of its work-place municipality.
        /// Both stay empty when the variant is missing, and the locality stays empty when the code
        /// matches no municipality.
        /// </summary>
        internal void GetLuogoLavoroDipendente(int idRapportolavoroVarianti, out string indirizzoSedeLavoro, out string localitaSedeLavoro)
        {
            indirizzoSedeLavoro = string.Empty;
            localitaSedeLavoro = string.Empty;
            using (LibreriaDBContext context = new())
            {
                var datilavoro = context.rapportilavorovarianti.Where(varianti => varianti.Id == idRapportolavoroVarianti).FirstOrDefault();
                if (datilavoro != null)
                {
                    indirizzoSedeLavoro = datilavoro.IndirizzoLavoro;
                    var datocomune = RicercaComuneProvider.GetComune(datilavoro.CodiceLuogoLavoro);
                    if (datocomune != null)
                    {
                        localitaSedeLavoro = datocomune.Descrizione;
                    }
                }
            }
        }
        /// <summary>
        /// Returns the person's ANF records for the body whose MeseInizio to MeseFine range
        /// contains the month, newest start first. A record from 202307 to 202406 is included for
        /// 202403.
        /// </summary>
        internal ObservableCollection<Rapportilavoroanf> CaricaAssegni(int idanagrafica, int idente, int meseCompetenza)
        {
            ObservableCollection<Model.Rapportilavoroanf> datirapportianf = new ObservableCollection<Model.Rapportilavoroanf>();

            using (LibreriaDBContext context = new())
            {
                foreach (var assegno in context.rapportilavoroanf.Where(datianf => datianf.IdAnagrafica == idanagrafica
                && datianf.IdAziendaEnte == idente && meseCompetenza >= datianf.MeseInizio && meseCompetenza <= datianf.MeseFine)
                        .OrderByDescending(datianf => datianf.MeseInizio).ToList())
                {
                    Model.Rapportilavoroanf rapportoassegnifamigliaricorrente = new Model.Rapportilavoroanf();
                    Libreria.GestioneDB.CopiaProprieta(assegno, rapportoassegnifamigliaricorrente);
                    datirapportianf.Add(rapportoassegnifamigliaricorrente);
                }
            }
            return datirapportianf;
        }
        /// <summary>
        /// Returns the person's arrear ANF rows (Tipo "A") for the body from months before
        /// annomese, newest month first. Only rows not yet on a payslip (null or 0) or already on
        /// this one are included. SalvaDati repoints these rows to the payslip it saves.
        /// swAnfAlRichiedente is taken from the parent ANF record.
        /// </summary>
        internal ObservableCollection<Cedolinianf> CaricaAssegniArretrati(int idanagrafica, int idente, int idcedolino, int annomese)
        {
            ObservableCollection<Model.Cedolinianf> datiassegnicedolino = new ();

            using (LibreriaDBContext context = new())
            {
                foreach (var assegno in context.cedolinianf.Include("rapportilavoroanf").Where(datianf => datianf.rapportilavoroanf.IdAnagrafica == idanagrafica
                && datianf.rapportilavoroanf.IdAziendaEnte == idente && datianf.Tipo == "A" && (datianf.IdCedolini == null || datianf.IdCedolini == 0 || datianf.IdCedolini == idcedolino )
                && datianf.Mese < annomese)
                        .OrderByDescending(datianf => datianf.Mese).ToList())
                {
                    Model.Cedolinianf rapportoassegnifamigliaricorrente = new();
                    Libreria.GestioneDB.CopiaProprieta(assegno, rapportoassegnifamigliaricorrente);
                    rapportoassegnifamigliaricorrente.swAnfAlRichiedente = assegno.rapportilavoroanf!.swAnfAlRichiedente;
                    datiassegnicedolino.Add(rapportoassegnifamigliaricorrente);
                }
            }
            return datiassegnicedolino;
        }
    }
}

namespace CalcoloCedolini.DataAccess
{
    using System;
    using System.Collections.ObjectModel;
    using System.Linq;
    using Libreria;
    using CalcoloCedolini.Model;
    using Libreria.DataContext;
    using Presenze;
    using LibreriaPaghe;
    using Libreria.Model;
    using Microsoft.EntityFrameworkCore;
    public partial class CalcoloCedoliniProvider
    {
        #region Extension

        /// <summary>
        /// Adds up the multipliers of body lines whose pay item has multiplier type 10, across the
        /// relationship's payslips from January to the given month of the year, leaving out the
        /// current payslip. For 2024 and month 5 that covers 202401 to 202405. When no line
        /// matches, the result is 0.
        /// </summary>
        internal decimal CalcolaOreAssenzaAnno(int annoCorrente, int meseCorrente, int idRapportoLavoro, int idcedolino)
        {
            decimal res = 0;

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                int meseini = (annoCorrente * 100) + 1;
                int mesefin = (annoCorrente * 100) + meseCorrente;

                var cq = context.cedolinicorpo.Where(Tcorpo => Tcorpo.cedolini.rapportilavorovarianti.IdRapportoLavoro == idRapportoLavoro && Tcorpo.cedolini.cedolinitipi.MeseCompetenza >= meseini && Tcorpo.cedolini.cedolinitipi.MeseCompetenza <= mesefin && Tcorpo.cedolini.Id != idcedolino && Tcorpo.vocipaga != null && Tcorpo.vocipaga.TipoMoltiplicatore == 10)
                  .Select(Tcorpo => new
                  {
                      Id = Tcorpo.Id,
                      IdCedolino = Tcorpo.cedolini.Id,
                      Mese = Tcorpo.cedolini.cedolinitipi.MeseCompetenza,
                      Ore = Tcorpo.Moltiplicatore
                  });

                res = Convert.ToDecimal(cq.Sum(x => x.Ore));
            }
            return res;
        }
        #endregion

        #region internal
        /// <summary>
        /// Returns true when annual data exists for the relationship and year, and false otherwise.
        /// </summary>
        internal bool CheckDatiAnnuali(int idRapportoLavoro, int annoCorrente)
        {
            bool res = true;

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                rapportilavorodatiannuali ra = context.rapportilavorodatiannuali.FirstOrDefault(x => x.IdRapportoLavoro == idRapportoLavoro && x.Anno == annoCorrente);
                if (ra is null)
                    res = false;
            }

            return res;
        }
        /// <summary>
        /// Returns true when the earliest non-null starting month among the company's 730 rows for
        /// the year is 6. The id is a company id.
        /// </summary>
        internal bool swAssistenzaFiscaleGiugno(int id, int anno)
        {
            bool res = false;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var result = (from rapportilavoro730 in context.rapportilavoro730
                              join aziende in context.aziende on rapportilavoro730.IdAzienda equals aziende.Id
                              where aziende.Id == id &&
                              rapportilavoro730.Anno == anno &&
                              rapportilavoro730.MeseIniziale != null
                              select rapportilavoro730.MeseIniziale).Distinct().OrderBy(x => x).FirstOrDefault();

                res = (result == 6);
            }
            return res;
        }

        /// <summary>
        /// Finds the relationship at the company with Uniemens termination type "4" for the person
        /// with the given fiscal code. It builds a minimal employee carrying that relationship's
        /// ids and returns the person's payslip history through the other overload, with 0 as the
        /// excluded payslip. When nothing matches, result is null and the following reads throw.
        /// </summary>
        internal ObservableCollection<Cedolini> CaricaStoricoCedolini(int annoCorrente, int meseCorrente, string codiceFiscaleDecuius, short idAzienda, int id)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var result = (from rapportilavoro in context.rapportilavoro
                              join anagrafica in context.anagrafica on rapportilavoro.IdAnagrafica equals anagrafica.Id
                              where
                              rapportilavoro.IdAzienda == idAzienda
                              && anagrafica.CodiceFiscale == codiceFiscaleDecuius
                              && rapportilavoro.TipoLicenziamentoUniemens == "4"
                              select new { idanagrafica = anagrafica.Id, idrapporto = rapportilavoro.Id }).FirstOrDefault();

                Dipendenti dipendenti = new Dipendenti();
                dipendenti.RapportoLavoro = new Rapportilavoro();
                dipendenti.RapportoLavoro.IdAnagrafica = result.idanagrafica;
                dipendenti.RapportoLavoro.Id = result.idrapporto;
                dipendenti.RapportoLavoro.IdAzienda = idAzienda;

                return CaricaStoricoCedolini(annoCorrente, meseCorrente, dipendenti, 0);
            }

        }


        /// <summary>
        /// Caps attendance at 47 hours per 7-day block counted from datini. Hours are summed per
        /// block from uncoded rows and from coded rows of type below 10. Any excess is taken off
        /// uncoded rows from day offset 6 of the block down to offset 1 and written as new rows
        /// with code 75. The period has to fit in six blocks (42 days), because the week array has
        /// six slots.
        /// </summary>
        internal void GetPresenzeIxtera(Rapportilavorovarianti variante, DateTime datini, DateTime datfin)
        {
            decimal[] settimana = new decimal[6];
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                IQueryable<presenze> lst = context.presenze.Include("presenzecodici").Where(x => x.IdRapportiLavoro == variante.IdRapportoLavoro && x.Data >= datini && x.Data <= datfin);
                foreach (presenze p in lst)
                {
                    // Codes that do not take hours (swInputOre false) count the contract's daily
                    // hours for that date instead of the stored value.
                    if (p.presenzecodici is null || p.presenzecodici.Tipo < 10)
                    {
                        decimal ore = p.Valore;
                        if (p.presenzecodici != null)
                        {
                            if (p.presenzecodici.swInputOre == false)
                                ore = LibreriaPaghe.Varie.OreGiornaliere(variante, p.Data);
                        }
                        // The block index is the number of whole weeks since datini, so day 9
                        // falls in block 1.
                        int diff = p.Data.Subtract(datini).Days;
                        int indice = diff / 7;
                        settimana[indice] += ore;
                    }
                }
                for (int index = 0; index < 6; index++)
                {
                    if (settimana[index] > 47)
                    {
                        // For example, a 50-hour block has 3 excess hours. If day offset 6 holds 8
                        // uncoded hours, it drops to 5 and a new code-75 row of 3 hours is added
                        // for that day.
                        decimal totale = settimana[index] - 47;
                        while (totale > 0)
                        {
                            bool trovato = false;
                            var x = 6;
                            while (x > 0)
                            {

                                DateTime giorno = datini.AddDays((index * 7) + x); ;
                                // lst is a query, so each lookup runs against the database and
                                // sees the rows already saved. Offset 0, the block's first day, is
                                // never examined.
                                presenze? pres = lst.FirstOrDefault(x => x.Data == giorno && x.presenzecodici == null && x.Valore > 0);
                                if (pres != null)
                                {
                                    trovato = true;
                                    decimal ore = 0;

                                    if (pres.Valore >= totale)
                                    {
                                        pres.Valore -= totale;
                                        ore = totale;
                                        totale = 0;
                                    }
                                    else
                                    {
                                        totale -= pres.Valore;
                                        ore = pres.Valore;
                                        pres.Valore = 0;
                                    }
                                    // The reduced row is saved before the new row is added, and
                                    // the new row keeps the source row's IdCedolini.
                                    context.SaveChanges();
                                    presenze p = new presenze()
                                    {
                                        IdCedolini = pres.IdCedolini,
                                        Data = giorno,
                                        IdRapportiLavoro = variante.IdRapportoLavoro,
                                        IdCodicePresenza = 75,
                                        Valore = ore

                                    };
                                    context.presenze.Add(p);
                                    context.SaveChanges();
                                    if (totale == 0)
                                        break;
                                }
                                x--;
                            }
                            // A pass over the block that finds no usable row ends the loop and
                            // leaves any remaining excess in place.
                            if (!trovato)
                                break;
                        }
                    }

                }


            }
        }

        #endregion
    }
}
