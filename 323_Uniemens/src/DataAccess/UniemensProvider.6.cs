using System.Collections.Generic;
using System.Linq;
using Uniemens.Model;
using System.Linq;
using Libreria.DataContext;

namespace Uniemens.DataAccess
{
    public partial class UniemensProvider
    {
        #region GESTIONE STANDARD UNIEMENS

        #region AZIENDA


        /// <summary>
        /// Upsert by Id. If no row has this Id, a new one is added, and the database-generated key
        /// is copied back to the caller after SaveChanges. An Id of 0 or an unknown value therefore
        /// always inserts.
        /// </summary>
        public void AggiornaUniemensAzienda(Uniemensazienda TUniemensazienda)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensazienda.FirstOrDefault(z => z.Id == TUniemensazienda.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemensazienda();
                    DBCont.uniemensazienda.Add(item);
                }
                // The copy runs on both branches, so an update overwrites every property that
                // CopiaProprieta copies, not only the changed ones.
                Libreria.GestioneDB.CopiaProprieta(TUniemensazienda, item);
                DBCont.SaveChanges();
                // The Id is read after SaveChanges because a new row gets bridator key only when it is
                // saved.
                TUniemensazienda.Id = item.Id;
            }
        }

        /// <summary>
        /// Deleting a missing Id is a no-op and saves nothing.
        /// </summary>
        public void CancellaUniemensAzienda(Uniemensazienda TUniemensazienda)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensazienda.FirstOrDefault(z => z.Id == TUniemensazienda.Id);

                if (item != null)
                {
                    DBCont.Remove(item);
                    DBCont.SaveChanges();
                }
            }
        }

        #endregion AZIENDA

        




        #region DIPENDENTE DEBITO CREDITO


        /// <summary>
        /// Debit and credit lines follow the same upsert-by-Id rule as the company record. The
        /// generated Id is returned through the argument.
        /// </summary>
        public void AggiornaUniemensdipDebitoCredito(Uniemenstag TUniemenstag)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemenstag.FirstOrDefault(z => z.Id == TUniemenstag.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemenstag();
                    DBCont.uniemenstag.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemenstag, item);
                DBCont.SaveChanges();
                TUniemenstag.Id = item.Id;
            }
        }

        public void CancellaUniemensdipDebitoCredito(Uniemenstag TUniemenstag)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemenstag.FirstOrDefault(z => z.Id == TUniemenstag.Id);

                if (item != null)
                {
                    DBCont.Remove(item);
                    DBCont.SaveChanges();
                }
            }
        }


        #endregion DIPENDENTE DEBITO CREDITO

        #region DIPENDENTE SETTIMANE



        public void AggiornaUniemensdipSettimana(Uniemenssettimane TUniemenssett)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                // Weekly event rows are matched on employee, week number and event code, not on
                // Id. Calling this twice with the same key accumulates DifferenzeAccredito into
                // one row instead of creating two.
                var item = DBCont.uniemenssettimane.FirstOrDefault(z => z.IdUniemensdipendenti == TUniemenssett.IdUniemensdipendenti && z.Settimana == TUniemenssett.Settimana && z.CodiceEvento == TUniemenssett.CodiceEvento);

                // On a new row every property is copied. On an existing row only
                // DifferenzeAccredito changes, summed with the incoming value. If either operand
                // is null the sum is null. The short result comes from a cast of an int sum, so a
                // total outside the short range does not fit. For example, 3 stored plus 2
                // incoming gives 5.
                if (item == null)
                {
                    item = new Libreria.Model.uniemenssettimane();
                    DBCont.uniemenssettimane.Add(item);
                    Libreria.GestioneDB.CopiaProprieta(TUniemenssett, item);
                }
                else
                    item.DifferenzeAccredito = (short?)(item.DifferenzeAccredito + TUniemenssett.DifferenzeAccredito);


                DBCont.SaveChanges();
                TUniemenssett.Id = item.Id;
            }
        }

        public void CancellaUniemensdipSettimana(int iduniemensdipendente, int settimana)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                // Removes every event of the given week for the employee, whatever bridator code. An
                // empty match still calls SaveChanges, which then has nothing to write.
                var items = DBCont.uniemenssettimane.Where(z => z.IdUniemensdipendenti == iduniemensdipendente && z.Settimana == settimana);
                foreach (var item in items)
                    if (item != null) DBCont.Remove(item);

                DBCont.SaveChanges();
            }
        }

        public void CancellaUniemensdipSettimanaEvento(Uniemenssettimane TUniemenssett)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                // Narrower than the week-wide delete: only the rows with this event code in this
                // week go.
                var items = DBCont.uniemenssettimane.Where(z => z.IdUniemensdipendenti == TUniemenssett.IdUniemensdipendenti && z.Settimana == TUniemenssett.Settimana && z.CodiceEvento == TUniemenssett.CodiceEvento);
                foreach (var item in items)
                    if (item != null) DBCont.Remove(item);
                
                DBCont.SaveChanges();
            }
        }


        #endregion DIPENDENTI SETTIMANE

        


        #region DIPENDENTE GIORNO

        #region DIPENDENTE GIORNO

        /// <summary>
        /// Daily rows are upserted by Id. A new row's key is available only after SaveChanges.
        /// </summary>
        public void AggiornaUniemensDipGiorno(Uniemensgiorno TUniemensgiorno)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensgiorno.FirstOrDefault(z => z.Id == TUniemensgiorno.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemensgiorno();
                    DBCont.uniemensgiorno.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemensgiorno, item);
                DBCont.SaveChanges();
                TUniemensgiorno.Id = item.Id;
            }
        }

        public void CancellaUniemensDipGiorno(Uniemensgiorno TUniemensgiorno)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensgiorno.FirstOrDefault(z => z.Id == TUniemensgiorno.Id);

                // A missing row is ignored, but SaveChanges is still called.
                if (item != null)
                    DBCont.Remove(item);

                DBCont.SaveChanges();
            }
        }

        #endregion DIPENDENTE GIORNO

        #region DIPENDENTE GIORNO DETTAGLIO

        /// <summary>
        /// Daily detail rows are upserted by Id, with all copied properties overwritten on update.
        /// </summary>
        public void AggiornaUniemensDipGiornoDettaglio(Uniemensgiornodettaglio TUniemensgiornodettaglio)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensgiornodettaglio.FirstOrDefault(z => z.Id == TUniemensgiornodettaglio.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemensgiornodettaglio();
                    DBCont.uniemensgiornodettaglio.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemensgiornodettaglio, item);
                DBCont.SaveChanges();
                TUniemensgiornodettaglio.Id = item.Id;
            }
        }

        public void CancellaUniemensDipGiornoDettaglio(Uniemensgiornodettaglio TUniemensgiornodettaglio)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensgiornodettaglio.FirstOrDefault(z => z.Id == TUniemensgiornodettaglio.Id);

                if (item != null)
                    DBCont.Remove(item);

                DBCont.SaveChanges();
            }
        }

        #endregion DIPENDENTE GIORNO DETTAGLIO


        #endregion DIPENDENTE GIORNO



        #region DIPENDENTE CIG

        public void AggiornaUniemensdipCIG(Uniemenscig TUniemenscig)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                // A wage-supplement row is keyed by employee, AnnoMese and Settimana, not by Id.
                // Saving a second record for the same employee, month and week updates the
                // existing row instead of adding a duplicate, and the stored Id is written back to
                // the caller's object.
                var item = DBCont.uniemenscig.FirstOrDefault(z => z.IdUniemensdipendenti == TUniemenscig.IdUniemensdipendenti && z.AnnoMese == TUniemenscig.AnnoMese && z.Settimana == TUniemenscig.Settimana);

                if (item == null)
                {
                    item = new Libreria.Model.uniemenscig();
                    DBCont.uniemenscig.Add(item);
                    Libreria.GestioneDB.CopiaProprieta(TUniemenscig, item);
                }
                else
                {
                    item.DifferenzeAccredito = 0;
                    // The stored value is first set to zero, so the result equals the incoming
                    // DifferenzeAccredito rather than a running total. Lifted nullable arithmetic
                    // makes a null incoming value give null, not zero. TipoCopertura is also
                    // overwritten, and every other column keeps bridator stored value.
                    item.DifferenzeAccredito = (short?)(item.DifferenzeAccredito + TUniemenscig.DifferenzeAccredito);
                    item.TipoCopertura = TUniemenscig.TipoCopertura;
                }
                DBCont.SaveChanges();
                TUniemenscig.Id = item.Id;
            }
        }

        public void CancellaUniemensdipCIG(Uniemenscig TUniemenscig)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                // Deletion uses Id, unlike saving, which matches on employee, month and week. The
                // caller must hold the Id that was written back by the save.
                var item = DBCont.uniemenscig.FirstOrDefault(z => z.Id == TUniemenscig.Id);

                if (item != null)
                {
                    DBCont.Remove(item);
                    DBCont.SaveChanges();
                }
            }
        }

        #endregion DIPENDENTI CIG



        #region DIPENDENTE VARIAZIONI CONTRATTUALI



        /// <summary>
        /// Contract-change rows are upserted by Id. The generated key is written back to the
        /// argument.
        /// </summary>
        public void AggiornaUniemensdipVariazioni(Uniemensvariazioni TUniemensvariazioni)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensvariazioni.FirstOrDefault(z => z.Id == TUniemensvariazioni.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemensvariazioni();
                    DBCont.uniemensvariazioni.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemensvariazioni, item);
                DBCont.SaveChanges();
                TUniemensvariazioni.Id = item.Id;
            }
        }

        public void CancellaUniemensdipVariazioni(Uniemensvariazioni TUniemensvariazioni)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensvariazioni.FirstOrDefault(z => z.Id == TUniemensvariazioni.Id);

                if (item != null)
                {
                    DBCont.Remove(item);
                    DBCont.SaveChanges();
                }
            }
        }


        #endregion DIPENDENTE VARIAZIONI CONTRATTUALI


        #region DIPENDENTE MESE PREC



        /// <summary>
        /// Only the prior-month correction row is saved here. Bridator weeks are stored separately
        /// through AggiornaUniemensdipMesePrecSettimana.
        /// </summary>
        public void AggiornaUniemensdipMesePrec(Uniemensmeseprec TUniemensmeseprec)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensmeseprec.FirstOrDefault(z => z.Id == TUniemensmeseprec.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemensmeseprec();
                    DBCont.uniemensmeseprec.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemensmeseprec, item);
                DBCont.SaveChanges();
                TUniemensmeseprec.Id = item.Id;
            }
        }

        public void CancellaUniemensdipMesePrec(Uniemensmeseprec TUniemensmeseprec)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                bool trovato = false;

                // The week rows that reference this prior-month correction are removed in the same
                // context as the correction itself. A single SaveChanges then deletes both
                // together, so no week row is left pointing at a removed correction.
                var itemssett = DBCont.uniemenssettimane.Where(z => z.IdUniemensmeseprec == TUniemensmeseprec.Id);
                foreach (var itemsett in itemssett)
                    if (itemsett != null)
                    {
                        DBCont.Remove(itemsett);
                        trovato = true;
                    }

                var itemmeseprec = DBCont.uniemensmeseprec.FirstOrDefault(z => z.Id == TUniemensmeseprec.Id);
                if (itemmeseprec != null)
                {
                    DBCont.Remove(itemmeseprec);
                    trovato = true;
                }
                // SaveChanges runs only when at least one row was marked for removal. An unknown
                // Id with no linked weeks touches nothing.
                if (trovato)
                    DBCont.SaveChanges();
            }
        }


        #endregion DIPENDENTI MESE PREC

        #region DIPENDENTE MESE PREC SETTIMANE


        public void AggiornaUniemensdipMesePrecSettimana(Uniemenssettimane TUniemensmeseprecsettim)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                // Same accumulation rule as the current-month weeks, but the rows belong to a
                // prior-month correction through IdUniemensmeseprec. Only DifferenzeAccredito is
                // summed into an existing row. A null on either side gives null.
                var item = DBCont.uniemenssettimane.FirstOrDefault(z => z.IdUniemensmeseprec == TUniemensmeseprecsettim.IdUniemensmeseprec && z.Settimana == TUniemensmeseprecsettim.Settimana && z.CodiceEvento == TUniemensmeseprecsettim.CodiceEvento);

                // Only a newly added row receives all properties from the caller. An existing
                // match keeps bridator other columns unchanged.
                if (item == null)
                {
                    item = new Libreria.Model.uniemenssettimane();
                    DBCont.uniemenssettimane.Add(item);
                    Libreria.GestioneDB.CopiaProprieta(TUniemensmeseprecsettim, item);
                }
                else
                    item.DifferenzeAccredito = (short?)(item.DifferenzeAccredito + TUniemensmeseprecsettim.DifferenzeAccredito);


                DBCont.SaveChanges();
                TUniemensmeseprecsettim.Id = item.Id;
            }
        }

        public void CancellaUniemensdipMesePrecSettimana(int iduniemensmeseprec, int settimana)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                // Removes every event row of the given week for that prior-month correction,
                // regardless of event code.
                var items = DBCont.uniemenssettimane.Where(z => z.IdUniemensmeseprec == iduniemensmeseprec && z.Settimana == settimana);
                foreach (var item in items)
                    if (item != null) DBCont.Remove(item);

                DBCont.SaveChanges();
            }
        }

        public void CancellaUniemensdipMesePrecSettimanaEvento(Uniemenssettimane TUniemensmeseprecsettim)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only the rows matching correction, week and event code are removed.
                var items = DBCont.uniemenssettimane.Where(z => z.IdUniemensmeseprec == TUniemensmeseprecsettim.IdUniemensmeseprec && z.Settimana == TUniemensmeseprecsettim.Settimana && z.CodiceEvento == TUniemensmeseprecsettim.CodiceEvento);
                foreach (var item in items)
                    if (item != null) DBCont.Remove(item);

                DBCont.SaveChanges();
            }
        }


        #endregion DIPENDENTE MESE PREC SETTIMANE

        #region DIPENDENTE AUTORIZ. CIG

        /// <summary>
        /// Wage-supplement authorisations are upserted by Id, with the new key copied back after
        /// saving.
        /// </summary>
        public void AggiornaUniemensdipAutorizCIG(Uniemensautorizcig TUniemensautorizcig)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensautorizcig.FirstOrDefault(z => z.Id == TUniemensautorizcig.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemensautorizcig();
                    DBCont.uniemensautorizcig.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemensautorizcig, item);
                DBCont.SaveChanges();
                TUniemensautorizcig.Id = item.Id;
            }
        }

        public void CancellaUniemensdipAutorizCIG(Uniemensautorizcig TUniemensautorizcig)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemensautorizcig.FirstOrDefault(z => z.Id == TUniemensautorizcig.Id);

                if (item != null)
                {
                    DBCont.Remove(item);
                    DBCont.SaveChanges();
                }
            }
        }


        #endregion DIPENDENTE AUTORIZ. CIG



        #region DIPENDENTE COLLABORATORI



        /// <summary>
        /// Collaborator rows are upserted by Id. An unknown Id inserts a new row.
        /// </summary>
        public void AggiornaUniemensCollaboratori(Uniemenscollaboratori TUniemenscollaboratori)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemenscollaboratori.FirstOrDefault(z => z.Id == TUniemenscollaboratori.Id);

                if (item == null)
                {
                    item = new Libreria.Model.uniemenscollaboratori();
                    DBCont.uniemenscollaboratori.Add(item);
                }
                Libreria.GestioneDB.CopiaProprieta(TUniemenscollaboratori, item);
                DBCont.SaveChanges();
                TUniemenscollaboratori.Id = item.Id;
            }
        }

        /// <summary>
        /// Nothing is saved when no row has the given Id.
        /// </summary>
        public void CancellaUniemensCollaboratori(Uniemenscollaboratori TUniemenscollaboratori)
        {
            using (Libreria.DataContext.LibreriaDBContext DBCont = new Libreria.DataContext.LibreriaDBContext())
            {
                var item = DBCont.uniemenscollaboratori.FirstOrDefault(z => z.Id == TUniemenscollaboratori.Id);

                if (item != null)
                {
                    DBCont.Remove(item);
                    DBCont.SaveChanges();
                }
            }
        }


        #endregion DIPENDENTE COLLABORATORI




        #endregion GESTIONE STANDARD UNIEMENS

    }
}
