using System;
using Libreria;
using Libreria.DataContext;
using System.Linq;
using CalcoliMensili.Model;
using System.Collections.ObjectModel;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace CalcoliMensili.DataAccess
{
    public partial class CalcoliMensiliProvider
    {
        #region Feste

        /// <summary>
        /// Returns the total of the contract's accrual for the given payslip item, or null when the
        /// payslip is missing or the contract has no accrual for that item.
        /// </summary>
        internal int? GetArretratiCig(int? idCedolini, int? idVoce)
        {
            int? importo = null;
            using (var Db = new LibreriaDBContext())
            {
                //dati testata
                var rapporto = from Tced in Db.cedolini
                               where Tced.Id == idCedolini
                               select new
                               {
                                   rapporto = Tced.rapportilavorovarianti.rapportilavoro,
                                   rateo = Tced.rapportilavorovarianti.rapportilavoro.rapportilavororatei.FirstOrDefault(x => x.VoceCedolino == idVoce)
                               };
                // Count and First each run the query against the database; the check also keeps
                // First from throwing on an unknown payslip id.
                if (rapporto.Count() == 1 && rapporto.First().rateo != null)
                    importo = (int)rapporto.First().rateo.ImportoComplessivo;
            }

            return importo;
        }

        /// <summary>
        /// Builds model copies of the company's client payslips for one month, each carrying bridator
        /// taxes in ListaTributi; empty when nothing matches.
        /// </summary>
        internal ObservableCollection<CalcoliMensili.Model.Cedolinicommittenti> CaricaCedoliniCommittenti(int idazienda, int anno, int mese)
        {
            ObservableCollection<CalcoliMensili.Model.Cedolinicommittenti> cedolinicommittenti =
                new ObservableCollection<CalcoliMensili.Model.Cedolinicommittenti>();

            using (var Db = new LibreriaDBContext())
            {
                //dati testata
                var query = from Tcom in Db.cedolinicommittenti
                            where Tcom.IdAziende == idazienda &&
                                  Tcom.Anno == anno &&
                                  Tcom.Mese == mese
                            select new
                            {
                                // Projecting the navigation collection makes EF load the taxes
                                // together with the header, so no lazy loading is needed after the
                                // context is disposed.
                                record = Tcom,
                                tributi = Tcom.tributicommittenti
                            };

                // materializzo prima di iterare
                var risultati = query.ToList();

                foreach (var riga in risultati)
                {
                    var obj = new CalcoliMensili.Model.Cedolinicommittenti();

                    // copia proprietà dalla testata
                    GestioneDB.CopiaProprieta<Libreria.Model.cedolinicommittenti, CalcoliMensili.Model.Cedolinicommittenti>(
                        riga.record, obj);

                    // tributi già presenti nella riga
                    foreach (var tributo in riga.tributi)
                    {
                        var objTributo = new CalcoliMensili.Model.Tributicommittenti();
                        GestioneDB.CopiaProprieta<Libreria.Model.tributicommittenti, CalcoliMensili.Model.Tributicommittenti>(
                            tributo, objTributo);

                        obj.ListaTributi.Add(objTributo);
                    }

                    cedolinicommittenti.Add(obj);
                }
            }

            return cedolinicommittenti;
        }



        /// <summary>
        /// Only rows with arrears different from null and zero are returned, so an empty collection
        /// means no arrears to pay for that incentive code.
        /// </summary>
        internal ObservableCollection<CalcoliMensili.Model.Rapportilavoroincentivi> CercaIncentiviArretrati(int idrapporto, string codiceincentivo)
        {
            ObservableCollection<CalcoliMensili.Model.Rapportilavoroincentivi> Listarapportiincentivi = new ObservableCollection<Model.Rapportilavoroincentivi>();

            using (var Db = new LibreriaDBContext())
            {
                //dati testata
                var rapportiincentivilist = from Trli in Db.rapportilavoroincentivi
                                            where Trli.IdRapportoLavoro == idrapporto &&
                                                 Trli.Codice == codiceincentivo &&
                                                 Trli.ImportoArretrati != null &&
                                                 Trli.ImportoArretrati != 0
                                            select new CalcoliMensili.Model.Rapportilavoroincentivi()
                                            {
                                                IdRapportoLavoro = Trli.IdRapportoLavoro,
                                                Codice = Trli.Codice,
                                                AnnoMese = Trli.AnnoMese,
                                                ImportoArretrati = Trli.ImportoArretrati
                                            };

                // Materialised inside the using block because the query cannot run once the
                // context is disposed.
                Listarapportiincentivi = new ObservableCollection<Model.Rapportilavoroincentivi>(rapportiincentivilist.ToList());
            }

            return Listarapportiincentivi;
        }

        /// <summary>
        /// Start date for the GI36 computation: the earlier of hiring and seniority date, but a set
        /// DataTrasformazioneTI always replaces both, even if it is later.
        /// </summary>
        internal DateTime PrendiDataGI36(int idrapporto) 
        {
            DateTime data = DateTime.MinValue;
            using (var Db = new LibreriaDBContext())
            {
                //dati testata
                var rapporto = Db.rapportilavoro.First(x => x.Id == idrapporto);
                data = rapporto.DataAssunzione;
                if (!rapporto.DataAnzianita.IsNullOrZero() && rapporto.DataAnzianita < data)
                {
                    data = rapporto.DataAnzianita.Value;
                }

                // Checked after the seniority comparison on purpose, so the transformation date
                // wins over either earlier date; moving this before the comparison would let an
                // older seniority date override it.
                if (!rapporto.DataTrasformazioneTI.IsNullOrZero())
                    data = rapporto.DataTrasformazioneTI.Value;

            }

            return data;
        }

        /// <summary>
        /// Same earliest-date rule as PrendiDataGI36 without the transformation override; e.g.
        /// hired 2020-03-01 with seniority 2018-06-01 gives 2018-06-01.
        /// </summary>
        internal DateTime PrendiDataAssunzione(int idrapporto)
        {
            DateTime data = DateTime.MinValue;

            using (var Db = new LibreriaDBContext())
            {
                // First throws when no contract has this id, so callers never get
                // DateTime.MinValue back for a missing contract.
                var rapporto = Db.rapportilavoro.First(x => x.Id == idrapporto);

                // Default: usa la data di assunzione
                data = rapporto.DataAssunzione;

                // Se DataAnzianita è presente e più vecchia, usa quella
                if (!rapporto.DataAnzianita.IsNullOrZero() && rapporto.DataAnzianita < data)
                {
                    data = rapporto.DataAnzianita.Value;
                }
            }

            return data;
        }

        #endregion

    }
}
