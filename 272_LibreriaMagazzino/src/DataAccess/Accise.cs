/*
 * Computes excise values for warehouse movement lines, and reads and writes excise rate tables,
 * stock balances, site data and article data. ValoriAccise handles one line: it copies capacity
 * and strengths from the article, then computes anhydrous litres, hydrated litres, the unit excise
 * value and the total. Each step reads fields that the previous step stored on the line. Every
 * step also uses clcQuantitaAccise for the taxable quantity. Rate rows live in tabelleaccise
 * through LibreriaFilesContext, while sites, articles and movements come through
 * LibreriaDBContext. GiacenzeAccise replays the stored line litres into balances per strength and
 * capacity.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Windows;

namespace LibreriaMagazzino.DataAccess
{
    /// <summary>
    /// The class has no fields. Each method opens and disposes its own context, so what it returns
    /// is detached from any context.
    /// </summary>
    public static class Accise
    {
        #region Tabelleaccise
        /// <summary>
        /// Returns the rate rows of one table type sorted by Id. With vuoto, a blank entry is added
        /// that stays first as long as the stored Ids are above bridator default Id.
        /// </summary>
        public static ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> GetTabelleaccise(string tipo, bool vuoto)
        {
            ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> raccolta = new ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise>();
            LibreriaMagazzino.Model.Tabelleaccise d = new LibreriaMagazzino.Model.Tabelleaccise();

            using (LibreriaFilesContext DNROC = new LibreriaFilesContext())
            {
                d = new LibreriaMagazzino.Model.Tabelleaccise();
                if (vuoto)
                    raccolta.Add(d);
                // ToList runs the query while the context is still open, because the context is
                // disposed at the end of the using block.
                var lista = DNROC.tabelleaccise.Where(Tacc => Tacc.TipoTabelle == tipo).Select(Tacc => new { accise = Tacc }).ToList();
                foreach (var item in lista)
                {
                    d = new LibreriaMagazzino.Model.Tabelleaccise();
                    // Each stored row is copied into a new LibreriaMagazzino.Model object, so the
                    // collection holds model types rather than the context's entity types.
                    Libreria.GestioneDB.CopiaProprieta(item.accise, d);
                    raccolta.Add(d);
                }
            }
            // Sorting by Id makes the result independent of the order in which the database
            // returned the rows.
            ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ad = new ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise>(raccolta.OrderBy(x => x.Id));
            return ad;
        }

        /// <summary>
        /// Fills the excise fields of one movement line. Nothing changes unless the document has an
        /// excise register, so on other documents the line keeps whatever values it already had.
        /// </summary>
        public static void ValoriAccise(DateTime datadocumento, string registroutif, LibreriaMagazzino.Model.Movimentimagazzinoarticoli articolorigo, LibreriaMagazzino.Model.Articoli articolo, LibreriaMagazzino.Model.Documentimagazzino documentomagazzino, LibreriaMagazzino.Model.Dgmagazzino dgm)
        {
            if (!string.IsNullOrEmpty(documentomagazzino.AcciseRegistro))
            {
                articolorigo.utifCapacita = articolo.UtfCapacita;
                articolorigo.utifGrado01 = articolo.UtfGrado01;
                articolorigo.utifGrado02 = articolo.UtfGrado02;
                // Capacity and strengths must be copied first, because clcLitriAnidri and
                // clcLitriIdrati read them from the line, not from the article.
                articolorigo.utifLitriAnidri = clcLitriAnidri(registroutif, articolorigo, articolo, documentomagazzino, dgm);
                articolorigo.utifLitriIdrati = clcLitriIdrati(articolorigo, articolo, documentomagazzino, dgm);
                // ValoreUnitarioAccise reads utifLitriAnidri from the line, and CalcoloAccise
                // reads utifValoreUnitarioAccise, so these assignments cannot be reordered.
                articolorigo.utifValoreUnitarioAccise = ValoreUnitarioAccise(datadocumento, articolorigo, articolo, documentomagazzino.TipoRichiesta);
                articolorigo.utifValoreAccise = CalcoloAccise(articolorigo, articolo, documentomagazzino.TipoRichiesta);
            }
        }

        /// <summary>
        /// Anhydrous litres = capacity × strength / 100 × excise quantity, rounded to
        /// CifreDecimaliValoriAccise, which must be set. For example, 0.70 L at 40% × 12 bottles =
        /// 0.28 × 12 = 3.36. A second strength adds bridator own share, rounded separately. The result
        /// is null when capacity or quantity is null or zero.
        /// </summary>
        public static decimal? clcLitriAnidri(string registroutif, LibreriaMagazzino.Model.Movimentimagazzinoarticoli articolorigo,
            LibreriaMagazzino.Model.Articoli articolo,
            LibreriaMagazzino.Model.Documentimagazzino documentomagazzino, LibreriaMagazzino.Model.Dgmagazzino dgm)
        {
            int wwbasepercentuale = 100;
            decimal? ris = null;
            decimal? quantita = null;
            // The quantity may be scaled by the sales coefficient, so the litres follow the excise
            // quantity rather than the raw line quantity.
            quantita = clcQuantitaAccise(articolorigo, articolo, documentomagazzino.TipoRichiesta);
            if (!articolorigo.utifCapacita.IsNullOrZero() && !quantita.IsNullOrZero())
            {
                if (!articolorigo.utifGrado01.IsNullOrZero())
                {
                    // This is the per-unit share for the first strength. For example, 1.5 L at 12
                    // gives 1.5 × 12 / 100 = 0.18, and over 6 units 0.18 × 6 = 1.08.
                    decimal? wwg01 = ((articolorigo.utifCapacita * articolorigo.utifGrado01) / (decimal)wwbasepercentuale);
                    decimal? wwg02 = quantita;

                    ris = (wwg01 * wwg02);
                    ris = Libreria.FunzioniNumeriche.Arrotonda(ris.Value, (int)dgm.CifreDecimaliValoriAccise.Value);
                }
                if (!articolorigo.utifGrado02.IsNullOrZero())
                {
                    decimal? wwg01x = ris;
                    // The second strength uses the same capacity and quantity. For example, 0.70 L
                    // at 5 over 12 units gives 0.035 × 12 = 0.42, added to the first share of 3.36
                    // for a total of 3.78.
                    decimal? wwg02x = ((articolorigo.utifCapacita * articolorigo.utifGrado02) / (decimal)wwbasepercentuale);
                    decimal? wwg03x = quantita;
                    decimal? wwaggiunta = (wwg02x * wwg03x);
                    decimal wwarrotonda = Libreria.FunzioniNumeriche.Arrotonda(wwaggiunta.Value, (int)dgm.CifreDecimaliValoriAccise.Value);
                    ris = wwg01x + wwarrotonda;
                }
            }
            // The final rounding keeps the result at the configured decimals. A null or zero
            // result is returned unchanged.
            if (!ris.IsNullOrZero())
                ris = Libreria.FunzioniNumeriche.Arrotonda(ris.Value, (int)dgm.CifreDecimaliValoriAccise.Value);
            return (ris);
        }

        /// <summary>
        /// Hydrated litres are capacity × excise quantity, rounded to CifreDecimaliValoriAccise.
        /// For example, 0.70 L × 12 = 8.40. Strength is not used, and the result is null when
        /// capacity is null or zero.
        /// </summary>
        public static decimal? clcLitriIdrati(LibreriaMagazzino.Model.Movimentimagazzinoarticoli articolorigo,
            LibreriaMagazzino.Model.Articoli articolo,
            LibreriaMagazzino.Model.Documentimagazzino documentomagazzino,LibreriaMagazzino.Model.Dgmagazzino dgm)
        {
            decimal? ris = null;
            decimal? quantita = null;
            if (!articolorigo.utifCapacita.IsNullOrZero())
            {
                // When capacity is set, the quantity must be non-null, because result.Value is
                // read on the product.
                quantita = clcQuantitaAccise(articolorigo, articolo, documentomagazzino.TipoRichiesta);
                decimal? result = (articolorigo.utifCapacita * quantita);
                ris = Libreria.FunzioniNumeriche.Arrotonda(result.Value, (int)dgm.CifreDecimaliValoriAccise.Value);
                if (!ris.IsNullOrZero())
                    ris = Libreria.FunzioniNumeriche.Arrotonda(ris.Value, (int)dgm.CifreDecimaliValoriAccise.Value);
            }
            return (ris);
        }

        public static decimal? ValoreUnitarioAccise(DateTime datadocumento,
            LibreriaMagazzino.Model.Movimentimagazzinoarticoli movart,
            LibreriaMagazzino.Model.Articoli articolo, string tiporichiesta)
        {
            decimal? ris, valore;
            decimal? zero = 0;
            ris = zero;
            valore = null;
            ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise> ttaccise = new ObservableCollection<LibreriaMagazzino.Model.Tabelleaccise>();
            using (Libreria.DataContext.LibreriaFilesContext DNROC = new LibreriaFilesContext())
            {
                // Every "VA" row is loaded and scanned in the order the database returns them. No
                // sort is applied.
                var lista = DNROC.tabelleaccise.Where(Tacc => Tacc.TipoTabelle == "VA").Select(Tacc => new { accise = Tacc }).ToList();
                foreach (var item in lista)
                {
                    // A row applies when the document date is strictly after ValiditaDal, and
                    // either strictly before ValiditaAl or ValiditaAl is empty. A date equal to
                    // either bound does not match. Each applying row overwrites valore, so with
                    // overlapping periods the last row read wins.
                    if (item.accise.ValiditaDal < datadocumento)
                    {
                        if (item.accise.ValiditaAl == null || item.accise.ValiditaAl > datadocumento)
                            valore = item.accise.Valore;
                    }
                }
            }
            // Zero, not null, is returned when no rate applies or when the line has no capacity or
            // no anhydrous litres.
            if (!valore.IsNullOrZero() && !movart.utifCapacita.IsNullOrZero() && !movart.utifLitriAnidri.IsNullOrZero())
            {
                // Anhydrous litres per unit of excise quantity, rounded to 5 digits, are
                // multiplied by the rate and rounded again. For example, 3.36 / 12 = 0.28, and
                // with a rate of 10 the result is 2.80. When utifLitriAnidri comes from
                // clcLitriAnidri, the divisor is non-zero, because that method only returns a
                // value for a non-zero quantity.
                ris = (decimal)(movart.utifLitriAnidri / clcQuantitaAccise(movart, articolo, tiporichiesta));
                ris = Libreria.FunzioniNumeriche.Arrotonda(ris.Value, 5);
                ris = (ris * valore);
                ris = Libreria.FunzioniNumeriche.Arrotonda(ris.Value, 5);
            }
            return ris;
        }

        /// <summary>
        /// The total excise is the unit value × the excise quantity, rounded to 2 decimals. For
        /// example, 2.80 × 12 = 33.60. Both factors must be non-null, since ris.Value is read.
        /// </summary>
        public static decimal? CalcoloAccise(LibreriaMagazzino.Model.Movimentimagazzinoarticoli articolorigo,
            LibreriaMagazzino.Model.Articoli articolo, string tiporichiesta)
        {
            decimal? ris;
            ris = (articolorigo.utifValoreUnitarioAccise * clcQuantitaAccise(articolorigo, articolo, tiporichiesta));
            ris = Libreria.FunzioniNumeriche.Arrotonda(ris.Value, 2);
            return ris;
        }

        /// <summary>
        /// The taxable quantity is the line quantity unless all of these hold: the line has no
        /// TipoRigo, the request type is "C", the line's unit equals the article's unit, and the
        /// article has a sales coefficient that is set and not 1. In that case it is quantity ×
        /// coefficient, for example 2 × 6 = 12.
        /// </summary>
        public static decimal? clcQuantitaAccise(LibreriaMagazzino.Model.Movimentimagazzinoarticoli articolorigo,
            LibreriaMagazzino.Model.Articoli articolo, string tiporichiesta)
        {
            int wwcoeff01 = 1;
            decimal? wwquantitaaccise = articolorigo.Quantita;
            if (string.IsNullOrEmpty(articolorigo.TipoRigo) && !articolo.CoefficienteVendita.IsNullOrZero()
                && articolo.CoefficienteVendita != wwcoeff01 && tiporichiesta == "C" && (articolorigo.IdUnitaMisura == articolo.IdUnitaMisura))
            {
                // Rounding here uses CifreDecimaliQuantita read through
                // ArchiviProvider.GetDgMagazzino(), not the dgm passed to the other methods, and
                // that setting must be non-null.
                wwquantitaaccise = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(articolorigo.Quantita * articolo.CoefficienteVendita), (int)ArchiviProvider.GetDgMagazzino().CifreDecimaliQuantita.Value);
            };

            return wwquantitaaccise;
        }

        public static void LetturaDatiDocumentoAccise(LibreriaMagazzino.Model.Movimentimagazzino movimento, LibreriaMagazzino.Model.Documentimagazzino documento, int idsede)
        {
            // The fields are cleared first, so a document without an excise register leaves no
            // values from an earlier document on the movement.
            movimento.utifRegistro = string.Empty;
            movimento.utifStoccaggio = string.Empty;
            movimento.utifCodiceUfficio = string.Empty;
            movimento.utifPosizioneFiscale = string.Empty;
            if (!string.IsNullOrEmpty(documento.AcciseRegistro))
            {
                // An unknown site yields an empty record, so the office code and fiscal position
                // then take bridator default values.
                Model.Aziendesedi sede = LeggiSede(idsede);
                // Register and storage come from the document, while the office code and fiscal
                // position come from the site.
                movimento.utifRegistro = documento.AcciseRegistro;
                movimento.utifStoccaggio = documento.AcciseStoccaggio;
                movimento.utifCodiceUfficio = sede.utifCodiceUfficio;
                movimento.utifPosizioneFiscale = sede.utifPosizioneFiscale;
            }
        }

        /// <summary>
        /// Returns a new blank site when no row has this Id, so callers never receive null.
        /// Otherwise the stored row is copied into it.
        /// </summary>
        public static LibreriaMagazzino.Model.Aziendesedi LeggiSede(int? idsede)
        {
            LibreriaMagazzino.Model.Aziendesedi sede = new LibreriaMagazzino.Model.Aziendesedi();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var item = DNROC.aziendesedi.FirstOrDefault(x => x.Id == idsede);
                if (item != null)
                    Libreria.GestioneDB.CopiaProprieta(item, sede);
            }
            return (sede);
        }

        /// <summary>
        /// Saves one rate row. Id 0 means a new row. Any other Id must already exist, because First
        /// throws when no row matches.
        /// </summary>
        public static void AggiornaTabelleaccise(LibreriaMagazzino.Model.Tabelleaccise recitem)
        {
            using (Libreria.DataContext.LibreriaFilesContext DNROC = new LibreriaFilesContext())
            {
                var acc = new Libreria.Model.tabelleaccise();
                if (recitem.Id != 0)
                    acc = DNROC.tabelleaccise.First(x => x.Id == recitem.Id);
                // The model's values, including Id, are copied onto the entity before it is added
                // and saved.
                Libreria.GestioneDB.CopiaProprieta(recitem, acc);
                if (recitem.Id == 0)
                    DNROC.tabelleaccise.Add(acc);
                bool closeflag = Libreria.GestioneDB.Salvadati(DNROC);
                // When Salvadati returns true but the entity still has Id 0, the entity is removed
                // and added again, with a save after each step. The Id is then written back to
                // recitem, so a later call updates this row instead of inserting a new one.
                if (closeflag)
                {
                    if (acc.Id == 0)
                    {
                        DNROC.tabelleaccise.Remove(acc);
                        DNROC.SaveChanges();
                        DNROC.tabelleaccise.Add(acc);
                        DNROC.SaveChanges();
                    }
                    recitem.Id = acc.Id;
                }
            }
        }

        /// <summary>
        /// Deletes every rate row of the given type with a single SaveChanges. Only the Ids are
        /// read first, then each row is loaded and removed. A type with no rows removes nothing.
        /// </summary>
        public static void CancellaTabelleaccise(string tipo)
        {
            using (LibreriaFilesContext DNROC = new LibreriaFilesContext())
            {
                var lista = DNROC.tabelleaccise.Where(Tacc => Tacc.TipoTabelle == tipo).Select(Tacc => new { Id = Tacc.Id }).ToList();
                foreach (var item in lista)
                {
                    DNROC.tabelleaccise.Remove(DNROC.tabelleaccise.First(x => x.Id == item.Id));
                }
                DNROC.SaveChanges();
            }
        }

        /// <summary>
        /// Builds excise stock balances for one register from the litres stored on movement lines,
        /// grouped by register, strength and capacity.
        /// </summary>
        public static ObservableCollection<LibreriaMagazzino.Model.AcciseGiacenze> GiacenzeAccise(DateTime? datainizio, string registro)
        {
            ObservableCollection<Model.AcciseGiacenze> raccolta = new ObservableCollection<Model.AcciseGiacenze>();
            string sql = string.Format(@"select movimentimagazzino.utifRegistro, movimentimagazzino.datadocumento, movimentimagazzino.IdDocumentiMagazzino as docmag, " +
                "documentimagazzino.AcciseRegistro, documentimagazzino.AcciseTipoMovimento, " +
                "movimentimagazzinoarticoli.utifGrado01, movimentimagazzinoarticoli.utifGrado02, movimentimagazzinoarticoli.utifCapacita, movimentimagazzinoarticoli.utifLitriAnidri, movimentimagazzinoarticoli.utifLitriIdrati, movimentimagazzinoarticoli.IdDocumentoMagazzino " +
                "from movimentimagazzinoarticoli " +
                "inner join movimentimagazzino on movimentimagazzino.id = movimentimagazzinoarticoli.IdMovimentoMagazzino " +
                "inner join documentimagazzino on documentimagazzino.id = movimentimagazzinoarticoli.IdDocumentoMagazzino " +
                "where movimentimagazzinoarticoli.IdArticolo is not null and movimentimagazzinoarticoli.utifGrado01 is not null and movimentimagazzinoarticoli.utifCapacita is not null and movimentimagazzino.utifRegistro = @registro ");
            // The date filter is inclusive and is applied only when datainizio is set and
            // non-zero. The @datainizio parameter is added either way.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(datainizio))
                sql += " and movimentimagazzino.DataDocumento >= @datainizio";
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                using (DbCommand cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@registro", registro, DbType.String));
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@datainizio", datainizio, DbType.DateTime));
                    // The connection is opened through the context so the raw command and reader
                    // can run on it.
                    DNROC.Database.OpenConnection();
                    using (DbDataReader reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            var utifregistro = string.Empty;
                            var acciseregistro = string.Empty;
                            var accisetipomovimento = string.Empty;
                            decimal? utifgrado01 = null;
                            decimal? utifgrado02 = null;
                            decimal? utifcapacita = null;
                            decimal? utiflitrianidri = null;
                            decimal? utiflitriidrati = null;
                            string registrogia = string.Empty;
                            Model.AcciseGiacenze wwtdg;
                            // The SQL requires utifRegistro to equal @registro, so this cast sees
                            // a value. AcciseRegistro and AcciseTipoMovimento must also be
                            // non-null, or their string casts throw.
                            utifregistro = (string)reader["utifRegistro"];
                            var docmag = (int)reader["docmag"];
                            DateTime datadocumento = (DateTime)reader["datadocumento"];
                            acciseregistro = (string)reader["AcciseRegistro"];
                            accisetipomovimento = (string)reader["AcciseTipoMovimento"];
                            var iddoc = (int)reader["IdDocumentoMagazzino"];
                            if (reader["utifGrado01"] != DBNull.Value)
                                utifgrado01 = (decimal?)reader["utifGrado01"];
                            if (reader["utifGrado02"] != DBNull.Value)
                                utifgrado02 = (decimal?)reader["utifGrado02"];
                            if (reader["utifCapacita"] != DBNull.Value)
                                utifcapacita = (decimal?)reader["utifCapacita"];
                            if (reader["utifLitriAnidri"] != DBNull.Value)
                                utiflitrianidri = (decimal?)reader["utifLitriAnidri"];
                            if (reader["utifLitriIdrati"] != DBNull.Value)
                                utiflitriidrati = (decimal?)reader["utifLitriIdrati"];

                            // When the movement belongs to the line's own document, the movement's
                            // register is used. Otherwise the document's register is used.
                            if (docmag == iddoc)
                                registrogia = utifregistro.Trim().ToUpper();
                            else
                                registrogia = acciseregistro.Trim().ToUpper();
                            // The trimmed, uppercased register must equal registro exactly, so
                            // registro is expected in that form. For example, a "C" line of 3.36
                            // anhydrous and 8.40 hydrated litres, followed by an "S" line of 1.12
                            // and 2.80 in the same bucket, leaves 2.24 and 5.60.
                            if (registrogia == registro)
                            {
                                // Buckets are keyed on register, first strength and capacity. The
                                // .Value reads below are safe because the query excludes lines
                                // with a null strength or capacity.
                                wwtdg = raccolta.Where(dati => dati.Registro == registrogia && dati.Gradazione == utifgrado01 && dati.Capacita == utifcapacita).FirstOrDefault();
                                if (wwtdg == null)
                                {
                                    wwtdg = new Model.AcciseGiacenze();
                                    wwtdg.Registro = registrogia;
                                    wwtdg.Gradazione = utifgrado01.Value;
                                    wwtdg.Capacita = utifcapacita.Value;
                                    raccolta.Add(wwtdg);
                                }
                                // "C" adds the line's litres and "S" subtracts them. Any other
                                // movement type still creates the bucket but leaves bridator totals
                                // unchanged.
                                switch (accisetipomovimento)
                                {
                                    case "C":
                                        wwtdg.LitriAnidri = Libreria.FunzioniNumeriche.AggiungiValore(wwtdg.LitriAnidri, utiflitrianidri);
                                        wwtdg.LitriIdrati = Libreria.FunzioniNumeriche.AggiungiValore(wwtdg.LitriIdrati, utiflitriidrati);
                                        break;
                                    case "S":
                                        wwtdg.LitriAnidri = Libreria.FunzioniNumeriche.SottraiValore(wwtdg.LitriAnidri, utiflitrianidri);
                                        wwtdg.LitriIdrati = Libreria.FunzioniNumeriche.SottraiValore(wwtdg.LitriIdrati, utiflitriidrati);
                                        break;
                                    default:

                                        break;
                                }
                                // A second strength opens bridator own bucket, and the line's full
                                // anhydrous and hydrated litres are added or subtracted there as
                                // well.
                                if (!utifgrado02.IsNullOrZero())
                                {
                                    wwtdg = raccolta.Where(dati => dati.Registro == registrogia && dati.Gradazione == utifgrado02 && dati.Capacita == utifcapacita).FirstOrDefault();
                                    if (wwtdg == null)
                                    {
                                        wwtdg = new Model.AcciseGiacenze();
                                        wwtdg.Registro = registrogia;
                                        wwtdg.Gradazione = utifgrado02.Value;
                                        wwtdg.Capacita = utifcapacita.Value;
                                        raccolta.Add(wwtdg);
                                    }
                                    switch (accisetipomovimento)
                                    {
                                        case "C":
                                            wwtdg.LitriAnidri = Libreria.FunzioniNumeriche.AggiungiValore(wwtdg.LitriAnidri, utiflitrianidri);
                                            wwtdg.LitriIdrati = Libreria.FunzioniNumeriche.AggiungiValore(wwtdg.LitriIdrati, utiflitriidrati);
                                            break;
                                        case "S":
                                            wwtdg.LitriAnidri = Libreria.FunzioniNumeriche.SottraiValore(wwtdg.LitriAnidri, utiflitrianidri);
                                            wwtdg.LitriIdrati = Libreria.FunzioniNumeriche.SottraiValore(wwtdg.LitriIdrati, utiflitriidrati);
                                            break;
                                        default:

                                            break;
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // Every bucket has the same register, since it must equal registro, so the result is
            // ordered only by strength and then capacity.
            ObservableCollection<LibreriaMagazzino.Model.AcciseGiacenze> pag = new ObservableCollection<Model.AcciseGiacenze>(raccolta.OrderBy(x => x.Gradazione).ThenBy(c => c.Capacita));
            return (pag);
        }

        /// <summary>
        /// Returns the first article with swUtfAlcol set, in database order since no sort is
        /// applied. When none exists, a blank article with an empty ListaUnitaMisure is returned.
        /// The unit list is never filled here.
        /// </summary>
        public static LibreriaMagazzino.Model.Articoli GetArticoloAlcol()
        {
            LibreriaMagazzino.Model.Articoli item = new LibreriaMagazzino.Model.Articoli();
            item.ListaUnitaMisure = new ObservableCollection<Model.Articoliunitamisure>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var lista = DNROC.articoli.Where(Tarticoli => Tarticoli.swUtfAlcol == true).Select(Tarticoli => new
                {
                    Id = Tarticoli.Id,
                    Codice = Tarticoli.Codice,
                    IdProduttore = Tarticoli.IdProduttore,
                    Produttore = (Tarticoli.IdProduttore != null) ? DNROC.produttori.First(x => x.Id == Tarticoli.IdProduttore).Codice : null,
                    Descrizione = Tarticoli.Descrizione,
                    IdGruppoMerce = Tarticoli.IdGruppoMerce,
                    IdUnitaMisura = Tarticoli.IdUnitaMisura,
                    CodiceIva = Tarticoli.CodiceIva,
                    UtfCapacita = Tarticoli.UtfCapacita,
                    UtfGrado01 = Tarticoli.UtfGrado01,
                    UtfGrado02 = Tarticoli.UtfGrado02,
                    UtfArticolo = Tarticoli.UtfArticolo,
                    UtfTipoContrassegno = Tarticoli.UtfTipoContrassegno,
                    UtfTaglioContrassegno = Tarticoli.UtfTaglioContrassegno,
                    swUtfAlcol = Tarticoli.swUtfAlcol,
                }).ToList();
                foreach (var r in lista)
                {
                    item.Id = r.Id;
                    item.Codice = r.Codice;
                    item.IdProduttore = r.IdProduttore;
                    item.Produttore = r.Produttore;
                    item.Descrizione = r.Descrizione;
                    item.IdGruppoMerce = r.IdGruppoMerce;
                    item.IdUnitaMisura = r.IdUnitaMisura.ToInt();
                    item.CodiceIva = r.CodiceIva;
                    item.UtfCapacita = r.UtfCapacita;
                    item.UtfGrado01 = r.UtfGrado01;
                    item.UtfGrado02 = r.UtfGrado02;
                    item.UtfArticolo = r.UtfArticolo;
                    item.swUtfAlcol = r.swUtfAlcol;
                    item.UtfTipoContrassegno = r.UtfTipoContrassegno;
                    item.UtfTaglioContrassegno = r.UtfTaglioContrassegno;
                    // The loop stops after the first row, so only one article is copied even when
                    // several match.
                    break;
                }
            }
            return (item);
        }

        #endregion
    }
}
