using CalcoloCedolini.Model;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace CalcoloCedolini.DataAccess
{
    public partial class CalcoloCedoliniProvider
    {
        /// <summary>
        /// Builds UI-bound copies of every activity of the given company. Returns an empty
        /// collection when the company has none; it never returns null.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(GestioneAnagrafica.Model.Aziende azienda)
        {
            ObservableCollection<Aziendeattivita> Elenco = new ObservableCollection<Aziendeattivita>();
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
                                 // Site data is null when no site row joins an anagrafica row.
                                 // Every use of datisedi below checks for that first.
                                 aziendeattivita,
                                 datisedi = (from aziendesedi in BRIRAFEN.aziendesedi
                                             join anagrafica in BRIRAFEN.anagrafica on aziendesedi.IdAnagrafica equals anagrafica.Id
                                             where aziendesedi.Id == aziendeattivita.IdSede
                                             select new { aziendesedi.GiornoPatrono, aziendesedi.anagrafica }).FirstOrDefault(),
                                 aziendeattivitaenti = (from aziendeattivitaenti in aziendeattivita.aziendeattivitaenti
                                                        select new { aziendeattivitaenti.aziendeenti, aziendeattivitaenti.aziendeenti.casseedili, aziendeattivitaenti.aziendeenti.casseedili.casseedilicontributi }).ToList(),
                                 entibilaterali = aziendeattivita.entibilaterali
                             }).ToList();

                foreach (var item in Lista)
                {
                    Aziendeattivita aa = new Aziendeattivita();
                    GestioneDB.CopiaProprieta(item.aziendeattivita, aa);
                    if (item.datisedi!=null && item.datisedi.GiornoPatrono.HasValue)
                    {
                        aa.GiornoPatrono = item.datisedi.GiornoPatrono;
                    }
                    if (item.datisedi != null && item.datisedi.anagrafica.ComuneLegale != null)
                    {
                        var Comune = ComuniNascita.FirstOrDefault(a => a.Id == item.datisedi.anagrafica.ComuneLegale);
                        if (Comune != null)
                        {
                            aa.ProvinciaSede = Comune.IdProvincia;
                            aa.LocalitaSedeLavoro = GestioneAnagrafica.Varie.DescrizioneComune(item.datisedi.anagrafica.ComuneLegale);
                        }
                    }
                    if (item.datisedi != null)
                    {
                        if (item.datisedi.anagrafica.IndirizzoLegale != null)
                        {
                            aa.IndirizzoSedeLavoro = item.datisedi.anagrafica.IndirizzoLegale;
                        }
                        // When an address type code is present, the address is rebuilt from
                        // scratch: the type description with trailing spaces trimmed, a space,
                        // then the street, then a space and the house number if there is one. For
                        // example, a type description "VIA   ", the street "Roma" and the number
                        // "5" give "VIA Roma 5".
                        if (!item.datisedi.anagrafica.TipologiaIndirizzoLegale.IsNullOrZero())
                        {
                            var tabelledenomurban = GestoreTabelle.GetTabelle("DENOMURBAN");
                            var Prefisso = tabelledenomurban.FirstOrDefault(a => a.Codice == item.datisedi.anagrafica.TipologiaIndirizzoLegale);
                            // If the code is not found in the DENOMURBAN table, the prefix is
                            // skipped but the street is still appended. The field already holds
                            // the street from the step above, so it ends up written twice.
                            if (Prefisso != null) aa.IndirizzoSedeLavoro = Prefisso.Descrizione.TrimEnd() + " ";
                            aa.IndirizzoSedeLavoro += item.datisedi.anagrafica.IndirizzoLegale;

                            // The house number is added only on this path, so an address with no
                            // type code keeps just the bare street.
                            if (!string.IsNullOrEmpty(item.datisedi.anagrafica.NumeroCivicoLegale)) aa.IndirizzoSedeLavoro += " " + item.datisedi.anagrafica.NumeroCivicoLegale;
                        }
                    }
                    // Each body is copied into a new model object. The construction fund's
                    // contributions and minimums are copied into fresh collections, so the result
                    // holds no references to context entities.
                    aa.ListaEnti = new ObservableCollection<Model.Aziendeenti>();
                    foreach (var ente in item.aziendeattivitaenti)
                    {
                        Aziendeenti ae = new Aziendeenti();
                        GestioneDB.CopiaProprieta(ente.aziendeenti, ae);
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
                            // The minimums are not part of the projection above. They are read
                            // through navigation on the construction fund entity after the query
                            // has run.
                            foreach (var minimi in ente.aziendeenti.casseedili.casseediliminimi)
                            {
                                var mi = new Model.Casseediliminimi();
                                GestioneDB.CopiaProprieta(minimi, mi);
                                ae.CassaEdile.Minimi.Add(mi);
                            }
                        }
                        ae.ListaAziendeEntiReferenteUnico = new ObservableCollection<Aziendeentireferenteunico>();
                        // The sole referents are also read through navigation and not projected.
                        // The loop assumes that collection is never null.
                        foreach (var referenteunico in ente.aziendeenti.aziendeentireferenteunico)
                        {
                            var re = new Model.Aziendeentireferenteunico();
                            GestioneDB.CopiaProprieta(referenteunico, re);
                            ae.ListaAziendeEntiReferenteUnico.Add(re);

                        }
                        aa.ListaEnti.Add(ae);
                    }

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
