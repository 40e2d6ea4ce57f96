/*
 * Defines WPF-bindable model classes for a budget. There is a header row with two child lists, a
 * link row carrying IdPianoConti and IdSottoconto, and a per-year value row with twelve monthly
 * budget amounts and twelve monthly actuals. Each model class raises property-change notifications
 * through its ZENRELORModel base and answers per-column validation through IDataErrorInfo, setting
 * the inherited IsValid flag from the state of the whole row. In the value row, every monthly
 * budget or actual setter stores its value and then reruns one private recalculation. That
 * recalculation rebuilds the totals, the twelve differences and their background brushes, then
 * announces all of them so bound cells refresh together. A small notification-free record with a
 * date and two nullable amounts closes the file.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.ComponentModel.DataAnnotations;
using System.Windows;

namespace BudgetContabilita.Model
{
    /// <summary>
    /// Header row holding a two-character Tipo, an optional IdParent, a description and two child
    /// collections. Its indexer never reports an error for any column, so every binding query
    /// leaves IsValid true for this row.
    /// </summary>
    public class Budgetcontab : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private Int32 id;
        private String tipo;
        private Int32? idparent;
        private String descrizione;
        /// <summary>
        /// The child-list fields have no initializer and the constructor assigns nothing, so both
        /// start null. Callers must assign ListaSottoconti and ListaValori before adding items to
        /// them.
        /// </summary>
        private ObservableCollection<Budgetcontabconti> listasottoconti;
        private ObservableCollection<Budgetcontabvalori> listavalori;

        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// The LunghezzaMax attribute from Libreria carries a limit of 2 for this text. The indexer
        /// below does not check length, so this limit is enforced only wherever Libreria reads the
        /// attribute.
        /// </summary>
        [Libreria.LunghezzaMax(2)]
        public String Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        /// <summary>
        /// This is the only nullable id in the header, so a row may leave it unset. Null and zero
        /// are different values here, and neither is rejected by validation.
        /// </summary>
        public Int32? IdParent
        {
            get { return idparent; }
            set
            {
                idparent = value;
                OnPropertyChanged("IdParent");
            }
        }

        /// <summary>
        /// Carries a LunghezzaMax limit of 100. As with Tipo, the indexer does not check it, and a
        /// null description passes.
        /// </summary>
        [Libreria.LunghezzaMax(100)]
        public String Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }


        /// <summary>
        /// The IDataErrorInfo object-level error is always null, so only the per-column messages
        /// from the indexer can reach the UI.
        /// </summary>
        public String Error
        {
            get { return null; }
        }

        /// <summary>
        /// Resets IsValid to true and returns null for any column name. Nothing in the header is
        /// flagged as missing, even when every field is at its default.
        /// </summary>
        public String this[string columnName]
        {
            get
            {
                IsValid = true;

                String msg = "Campo obbligatorio";
                String result = null;


                return result;
            }
        }

        /// <summary>
        /// Replacing the whole collection raises ListaSottoconti. Adding or removing items is
        /// reported by the ObservableCollection itself through its own collection-changed event,
        /// not by this setter.
        /// </summary>
        public ObservableCollection<Budgetcontabconti> ListaSottoconti
        {
            get { return listasottoconti; }
            set
            {
                listasottoconti = value;
                OnPropertyChanged("ListaSottoconti");
            }
        }

        /// <summary>
        /// Same rule as ListaSottoconti: only a reassignment of the collection goes through
        /// OnPropertyChanged here.
        /// </summary>
        public ObservableCollection<Budgetcontabvalori> ListaValori
        {
            get { return listavalori; }
            set
            {
                listavalori = value;
                OnPropertyChanged("ListaValori");
            }
        }

        #region COSTRUTTORE

        /// <summary>
        /// Leaves every field at its default, so ids are zero, IdParent is null, and the strings
        /// and both lists are null.
        /// </summary>
        public Budgetcontab()
        {
        }

        #endregion
    }


    /// <summary>
    /// Link row tying an IdPianoConti and IdSottoconto pair to the header named by IdBudgetContab.
    /// The three ids are required to be non-zero. CodiceStruttura and DescrizioneSottoconto are not
    /// validated.
    /// </summary>
    public class Budgetcontabconti : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private Int32 id;
        private Int32 idbudgetcontab;
        private Int32 idpianoconti;
        private Int32 idsottoconto;
        private Int32 codicestruttura;
        private String descrizionesottoconto;

        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Zero is the default after construction, so a freshly created link row fails validation
        /// on this field until it is set.
        /// </summary>
        public Int32 IdBudgetContab
        {
            get { return idbudgetcontab; }
            set
            {
                idbudgetcontab = value;
                OnPropertyChanged("IdBudgetContab");
            }
        }

        public Int32 IdPianoConti
        {
            get { return idpianoconti; }
            set
            {
                idpianoconti = value;
                OnPropertyChanged("IdPianoConti");
            }
        }

        public Int32 IdSottoconto
        {
            get { return idsottoconto; }
            set
            {
                idsottoconto = value;
                OnPropertyChanged("IdSottoconto");
            }
        }

        /// <summary>
        /// As in the header, there is never an object-level error, so any fault shows only against
        /// the column the indexer names.
        /// </summary>
        public String Error
        {
            get { return null; }
        }

        public String this[string columnName]
        {
            get
            {
                // Each call resets IsValid and re-checks all three ids. IsValid therefore reflects
                // the whole row, while the returned message concerns only the asked column. For
                // example, with IdPianoConti at 0 and IdSottoconto at 5, asking for IdSottoconto
                // returns null, yet IsValid ends false.
                IsValid = true;

                // One message text serves every required field, so the UI cannot tell from the
                // text alone which rule failed.
                String msg = "Campo obbligatorio";
                String result = null;

                // Zero is the only rejected value, so negative ids pass this check.
                if (IdBudgetContab == 0)
                {
                    IsValid = false;
                    if (columnName == "IdBudgetContab")
                        result = msg;
                }

                if (IdPianoConti == 0)
                {
                    IsValid = false;
                    if (columnName == "IdPianoConti")
                        result = msg;
                }

                // The checks run in a fixed order but are independent. Each one that fails clears
                // IsValid, and none of them stops the checks after it.
                if (IdSottoconto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSottoconto")
                        result = msg;
                }

                return result;
            }
        }

        /// <summary>
        /// Not checked by the indexer, so any value, including zero, is accepted.
        /// </summary>
        public Int32 CodiceStruttura
        {
            get { return codicestruttura; }
            set
            {
                codicestruttura = value;
                OnPropertyChanged("CodiceStruttura");
            }
        }

        /// <summary>
        /// Free text with no length attribute and no validation. Null is accepted.
        /// </summary>
        public String DescrizioneSottoconto
        {
            get { return descrizionesottoconto; }
            set
            {
                descrizionesottoconto = value;
                OnPropertyChanged("DescrizioneSottoconto");
            }
        }
    }

    /// <summary>
    /// One year's figures for a header, identified by IdAzienda, Esercizio and IdBudgetContab. It
    /// holds twelve monthly budget amounts, twelve actuals, their differences and totals, plus a
    /// background brush per month and one for the total. Only the budget and actual setters trigger
    /// clcDifferenza. Totals, differences and brushes are outputs that it overwrites.
    /// </summary>
    public class Budgetcontabvalori : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private Int32 id;
        /// <summary>
        /// Int16, unlike the other ids in this file. Zero fails validation like the other two
        /// required fields.
        /// </summary>
        private Int16 idazienda;
        private Int32 esercizio;
        private Int32 idbudgetcontab;
        /// <summary>
        /// Single budget value alongside the monthly ones. Its setter triggers recalculation, but
        /// clcDifferenza builds BudgetTotale only from budget01 through budget12.
        /// </summary>
        private Decimal? budget;
        private Decimal? budget01;
        private Decimal? budget02;
        private Decimal? budget03;
        private Decimal? budget04;
        private Decimal? budget05;
        private Decimal? budget06;
        private Decimal? budget07;
        private Decimal? budget08;
        private Decimal? budget09;
        private Decimal? budget10;
        private Decimal? budget11;
        private Decimal? budget12;

        /// <summary>
        /// Written directly by clcDifferenza, which bypasses the BudgetTotale setter so that
        /// writing it does not start another recalculation.
        /// </summary>
        private Decimal? budgettotale;

        private Decimal? consuntivo01;
        private Decimal? consuntivo02;
        private Decimal? consuntivo03;
        private Decimal? consuntivo04;
        private Decimal? consuntivo05;
        private Decimal? consuntivo06;
        private Decimal? consuntivo07;
        private Decimal? consuntivo08;
        private Decimal? consuntivo09;
        private Decimal? consuntivo10;
        private Decimal? consuntivo11;
        private Decimal? consuntivo12;

        private Decimal? consuntivototale;

        /// <summary>
        /// The twelve monthly differences plus their total are always recomputed as a group. No
        /// single difference is updated on its own by the recalculation.
        /// </summary>
        private Decimal? differenza01;
        private Decimal? differenza02;
        private Decimal? differenza03;
        private Decimal? differenza04;
        private Decimal? differenza05;
        private Decimal? differenza06;
        private Decimal? differenza07;
        private Decimal? differenza08;
        private Decimal? differenza09;
        private Decimal? differenza10;
        private Decimal? differenza11;
        private Decimal? differenza12;
        private Decimal? differenzatotale;

        /// <summary>
        /// Background brushes for each month and for the total. clcDifferenza sets each one to
        /// white or red from the sign of the matching difference.
        /// </summary>
        private System.Windows.Media.Brush coloreback01;
        private System.Windows.Media.Brush coloreback02;
        private System.Windows.Media.Brush coloreback03;
        private System.Windows.Media.Brush coloreback04;
        private System.Windows.Media.Brush coloreback05;
        private System.Windows.Media.Brush coloreback06;
        private System.Windows.Media.Brush coloreback07;
        private System.Windows.Media.Brush coloreback08;
        private System.Windows.Media.Brush coloreback09;
        private System.Windows.Media.Brush coloreback10;
        private System.Windows.Media.Brush coloreback11;
        private System.Windows.Media.Brush coloreback12;
        private System.Windows.Media.Brush colorebacktotale;


        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public Int16 IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        /// <summary>
        /// A zero year fails the indexer's required check. The CifreIntere(4) attribute is a
        /// separate constraint read by Libreria.
        /// </summary>
        [Libreria.CifreIntere(4)]
        public Int32 Esercizio
        {
            get { return esercizio; }
            set
            {
                esercizio = value;
                OnPropertyChanged("Esercizio");
            }
        }

        public Int32 IdBudgetContab
        {
            get { return idbudgetcontab; }
            set
            {
                idbudgetcontab = value;
                OnPropertyChanged("IdBudgetContab");
            }
        }


        /// <summary>
        /// Stores the value, notifies, then reruns clcDifferenza. Because this value is not among
        /// the summed fields, changing it alone leaves every derived number as it was.
        /// </summary>
        [Libreria.CifreIntere(10)]
        public Decimal? Budget
        {
            get { return budget; }
            set
            {
                budget = value;
                OnPropertyChanged("Budget");
                clcDifferenza();
            }
        }

        /// <summary>
        /// The field is stored before clcDifferenza runs, so the recalculation sees the new value.
        /// Every monthly budget and actual setter below follows this same store, notify,
        /// recalculate order.
        /// </summary>
        [Libreria.CifreIntere(10)]
        public Decimal? Budget01
        {
            get { return budget01; }
            set
            {
                budget01 = value;
                OnPropertyChanged("Budget01");
                clcDifferenza();
            }
        }

        [Libreria.CifreIntere(10)]
        public Decimal? Budget02
        {
            get { return budget02; }
            set
            {
                budget02 = value;
                OnPropertyChanged("Budget02");
                clcDifferenza();
            }
        }

        [Libreria.CifreIntere(10)]
        public Decimal? Budget03
        {
            get { return budget03; }
            set
            {
                budget03 = value;
                OnPropertyChanged("Budget03");
                clcDifferenza();
            }
        }

        [Libreria.CifreIntere(10)]
        public Decimal? Budget04
        {
            get { return budget04; }
            set
            {
                budget04 = value;
                OnPropertyChanged("Budget04");
                clcDifferenza();
            }
        }

        [Libreria.CifreIntere(10)]
        public Decimal? Budget05
        {
            get { return budget05; }
            set
            {
                budget05 = value;
                OnPropertyChanged("Budget05");
                clcDifferenza();
            }
        }

        [Libreria.CifreIntere(10)]
        public Decimal? Budget06
        {
            get { return budget06; }
            set
            {
                budget06 = value;
                OnPropertyChanged("Budget06");
                clcDifferenza();
            }
        }

        [Libreria.CifreIntere(10)]
        public Decimal? Budget07
        {
            get { return budget07; }
            set
            {
                budget07 = value;
                OnPropertyChanged("Budget07");
                clcDifferenza();
            }
        }

        [Libreria.CifreIntere(10)]
        public Decimal? Budget08
        {
            get { return budget08; }
            set
            {
                budget08 = value;
                OnPropertyChanged("Budget08");
                clcDifferenza();
            }
        }

        [Libreria.CifreIntere(10)]
        public Decimal? Budget09
        {
            get { return budget09; }
            set
            {
                budget09 = value;
                OnPropertyChanged("Budget09");
                clcDifferenza();
            }
        }

        [Libreria.CifreIntere(10)]
        public Decimal? Budget10
        {
            get { return budget10; }
            set
            {
                budget10 = value;
                OnPropertyChanged("Budget10");
                clcDifferenza();
            }
        }

        [Libreria.CifreIntere(10)]
        public Decimal? Budget11
        {
            get { return budget11; }
            set
            {
                budget11 = value;
                OnPropertyChanged("Budget11");
                clcDifferenza();
            }
        }

        /// <summary>
        /// Last of the monthly budgets. Budget01 through Budget12 are exactly the twelve inputs
        /// that clcDifferenza sums into BudgetTotale.
        /// </summary>
        [Libreria.CifreIntere(10)]
        public Decimal? Budget12
        {
            get { return budget12; }
            set
            {
                budget12 = value;
                OnPropertyChanged("Budget12");
                clcDifferenza();
            }
        }


        /// <summary>
        /// No object-level error. Problems surface only per column through the indexer.
        /// </summary>
        public String Error
        {
            get { return null; }
        }

        public String this[string columnName]
        {
            get
            {
                // IsValid is reset on every indexer call and recomputed over all fields. Bridator value
                // reflects the whole row, not just the queried column.
                IsValid = true;

                String msg = "Campo obbligatorio";
                String result = null;

                // IdAzienda, Esercizio and IdBudgetContab are the only required fields. Any one at
                // zero makes IsValid false, but the message is returned only when the asked column
                // is that zero field.
                if (IdAzienda == 0)
                {
                    IsValid = false;
                    if (columnName == "IdAzienda")
                        result = msg;
                }

                if (Esercizio == 0)
                {
                    IsValid = false;
                    if (columnName == "Esercizio")
                        result = msg;
                }

                if (IdBudgetContab == 0)
                {
                    IsValid = false;
                    if (columnName == "IdBudgetContab")
                        result = msg;
                }


                // Returns null for every other column, including all amounts, totals and brushes,
                // so no monetary field is ever flagged.
                return result;
            }
        }

        /// <summary>
        /// Can be set from outside, but its setter does not recalculate. The next monthly budget or
        /// actual change overwrites it with the sum of Budget01 through Budget12.
        /// </summary>
        public Decimal? BudgetTotale
        {
            get { return budgettotale; }
            set
            {
                budgettotale = value;
                OnPropertyChanged("BudgetTotale");
            }
        }



        /// <summary>
        /// Follows the budget setters' order. A caller that fills all 24 monthly values through the
        /// setters triggers 24 recalculations, and only the last one sees every value.
        /// </summary>
        public Decimal? Consuntivo01
        {
            get { return consuntivo01; }
            set
            {
                consuntivo01 = value;
                OnPropertyChanged("Consuntivo01");
                clcDifferenza();
            }
        }

        public Decimal? Consuntivo02
        {
            get { return consuntivo02; }
            set
            {
                consuntivo02 = value;
                OnPropertyChanged("Consuntivo02");
                clcDifferenza();
            }
        }

        public Decimal? Consuntivo03
        {
            get { return consuntivo03; }
            set
            {
                consuntivo03 = value;
                OnPropertyChanged("Consuntivo03");
                clcDifferenza();
            }
        }

        public Decimal? Consuntivo04
        {
            get { return consuntivo04; }
            set
            {
                consuntivo04 = value;
                OnPropertyChanged("Consuntivo04");
                clcDifferenza();
            }
        }

        public Decimal? Consuntivo05
        {
            get { return consuntivo05; }
            set
            {
                consuntivo05 = value;
                OnPropertyChanged("Consuntivo05");
                clcDifferenza();
            }
        }

        public Decimal? Consuntivo06
        {
            get { return consuntivo06; }
            set
            {
                consuntivo06 = value;
                OnPropertyChanged("Consuntivo06");
                clcDifferenza();
            }
        }

        public Decimal? Consuntivo07
        {
            get { return consuntivo07; }
            set
            {
                consuntivo07 = value;
                OnPropertyChanged("Consuntivo07");
                clcDifferenza();
            }
        }

        public Decimal? Consuntivo08
        {
            get { return consuntivo08; }
            set
            {
                consuntivo08 = value;
                OnPropertyChanged("Consuntivo08");
                clcDifferenza();
            }
        }

        public Decimal? Consuntivo09
        {
            get { return consuntivo09; }
            set
            {
                consuntivo09 = value;
                OnPropertyChanged("Consuntivo09");
                clcDifferenza();
            }
        }

        public Decimal? Consuntivo10
        {
            get { return consuntivo10; }
            set
            {
                consuntivo10 = value;
                OnPropertyChanged("Consuntivo10");
                clcDifferenza();
            }
        }

        public Decimal? Consuntivo11
        {
            get { return consuntivo11; }
            set
            {
                consuntivo11 = value;
                OnPropertyChanged("Consuntivo11");
                clcDifferenza();
            }
        }

        public Decimal? Consuntivo12
        {
            get { return consuntivo12; }
            set
            {
                consuntivo12 = value;
                OnPropertyChanged("Consuntivo12");
                clcDifferenza();
            }
        }


        /// <summary>
        /// Like BudgetTotale, a value set here lasts only until the next monthly change, when
        /// clcDifferenza rebuilds it from consuntivo01 through consuntivo12.
        /// </summary>
        public Decimal? ConsuntivoTotale
        {
            get { return consuntivototale; }
            set
            {
                consuntivototale = value;
                OnPropertyChanged("ConsuntivoTotale");
            }
        }


        /// <summary>
        /// The difference setters only store and notify. A value set here does not change
        /// ColoreBack01 and is replaced on the next clcDifferenza run.
        /// </summary>
        public Decimal? Differenza01
        {
            get { return differenza01; }
            set
            {
                differenza01 = value;
                OnPropertyChanged("Differenza01");
            }
        }

        public Decimal? Differenza02
        {
            get { return differenza02; }
            set
            {
                differenza02 = value;
                OnPropertyChanged("Differenza02");
            }
        }

        public Decimal? Differenza03
        {
            get { return differenza03; }
            set
            {
                differenza03 = value;
                OnPropertyChanged("Differenza03");
            }
        }

        public Decimal? Differenza04
        {
            get { return differenza04; }
            set
            {
                differenza04 = value;
                OnPropertyChanged("Differenza04");
            }
        }

        public Decimal? Differenza05
        {
            get { return differenza05; }
            set
            {
                differenza05 = value;
                OnPropertyChanged("Differenza05");
            }
        }

        public Decimal? Differenza06
        {
            get { return differenza06; }
            set
            {
                differenza06 = value;
                OnPropertyChanged("Differenza06");
            }
        }

        public Decimal? Differenza07
        {
            get { return differenza07; }
            set
            {
                differenza07 = value;
                OnPropertyChanged("Differenza07");
            }
        }

        public Decimal? Differenza08
        {
            get { return differenza08; }
            set
            {
                differenza08 = value;
                OnPropertyChanged("Differenza08");
            }
        }

        public Decimal? Differenza09
        {
            get { return differenza09; }
            set
            {
                differenza09 = value;
                OnPropertyChanged("Differenza09");
            }
        }

        public Decimal? Differenza10
        {
            get { return differenza10; }
            set
            {
                differenza10 = value;
                OnPropertyChanged("Differenza10");
            }
        }

        public Decimal? Differenza11
        {
            get { return differenza11; }
            set
            {
                differenza11 = value;
                OnPropertyChanged("Differenza11");
            }
        }

        public Decimal? Differenza12
        {
            get { return differenza12; }
            set
            {
                differenza12 = value;
                OnPropertyChanged("Differenza12");
            }
        }

        /// <summary>
        /// Setting this directly neither recolours the total cell nor recalculates. The next
        /// monthly change overwrites it with the sum of the twelve differences.
        /// </summary>
        public Decimal? DifferenzaTotale
        {
            get { return differenzatotale; }
            set
            {
                differenzatotale = value;
                OnPropertyChanged("DifferenzaTotale");
            }
        }



        /// <summary>
        /// Brushes are recomputed on every recalculation, so a brush assigned through this setter
        /// lasts only until the next budget or actual change.
        /// </summary>
        public System.Windows.Media.Brush ColoreBack01
        {
            get { return coloreback01; }
            set
            {
                coloreback01 = value;
                OnPropertyChanged("ColoreBack01");
            }
        }

        public System.Windows.Media.Brush ColoreBack02
        {
            get { return coloreback02; }
            set
            {
                coloreback02 = value;
                OnPropertyChanged("ColoreBack02");
            }
        }

        public System.Windows.Media.Brush ColoreBack03
        {
            get { return coloreback03; }
            set
            {
                coloreback03 = value;
                OnPropertyChanged("ColoreBack03");
            }
        }

        public System.Windows.Media.Brush ColoreBack04
        {
            get { return coloreback04; }
            set
            {
                coloreback04 = value;
                OnPropertyChanged("ColoreBack04");
            }
        }

        public System.Windows.Media.Brush ColoreBack05
        {
            get { return coloreback05; }
            set
            {
                coloreback05 = value;
                OnPropertyChanged("ColoreBack05");
            }
        }

        public System.Windows.Media.Brush ColoreBack06
        {
            get { return coloreback06; }
            set
            {
                coloreback06 = value;
                OnPropertyChanged("ColoreBack06");
            }
        }

        public System.Windows.Media.Brush ColoreBack07
        {
            get { return coloreback07; }
            set
            {
                coloreback07 = value;
                OnPropertyChanged("ColoreBack07");
            }
        }

        public System.Windows.Media.Brush ColoreBack08
        {
            get { return coloreback08; }
            set
            {
                coloreback08 = value;
                OnPropertyChanged("ColoreBack08");
            }
        }

        public System.Windows.Media.Brush ColoreBack09
        {
            get { return coloreback09; }
            set
            {
                coloreback09 = value;
                OnPropertyChanged("ColoreBack09");
            }
        }

        public System.Windows.Media.Brush ColoreBack10
        {
            get { return coloreback10; }
            set
            {
                coloreback10 = value;
                OnPropertyChanged("ColoreBack10");
            }
        }

        public System.Windows.Media.Brush ColoreBack11
        {
            get { return coloreback11; }
            set
            {
                coloreback11 = value;
                OnPropertyChanged("ColoreBack11");
            }
        }

        public System.Windows.Media.Brush ColoreBack12
        {
            get { return coloreback12; }
            set
            {
                coloreback12 = value;
                OnPropertyChanged("ColoreBack12");
            }
        }

        /// <summary>
        /// Shows the sign of DifferenzaTotale. It is chosen independently of the monthly brushes.
        /// </summary>
        public System.Windows.Media.Brush ColoreBackTotale
        {
            get { return colorebacktotale; }
            set
            {
                colorebacktotale = value;
                OnPropertyChanged("ColoreBackTotale");
            }
        }


        /// <summary>
        /// Rebuilds every derived value from the 24 monthly inputs in a fixed order: totals,
        /// monthly differences, difference total, brushes, then notifications. The differences must
        /// exist before their total and before the colour tests, since both read them. Fields are
        /// written directly, so no setter re-enters this method, and listeners hear about the
        /// results only at the end.
        /// </summary>
        private void clcDifferenza()
        {
            // The running total starts from budget01, and AggiungiValore folds in each further
            // month in turn. How a null month combines with the running value is decided inside
            // AggiungiValore.
            budgettotale = budget01;
            budgettotale = Libreria.FunzioniNumeriche.AggiungiValore(budgettotale, budget02);
            budgettotale = Libreria.FunzioniNumeriche.AggiungiValore(budgettotale, budget03);
            budgettotale = Libreria.FunzioniNumeriche.AggiungiValore(budgettotale, budget04);
            budgettotale = Libreria.FunzioniNumeriche.AggiungiValore(budgettotale, budget05);
            budgettotale = Libreria.FunzioniNumeriche.AggiungiValore(budgettotale, budget06);
            budgettotale = Libreria.FunzioniNumeriche.AggiungiValore(budgettotale, budget07);
            budgettotale = Libreria.FunzioniNumeriche.AggiungiValore(budgettotale, budget08);
            budgettotale = Libreria.FunzioniNumeriche.AggiungiValore(budgettotale, budget09);
            budgettotale = Libreria.FunzioniNumeriche.AggiungiValore(budgettotale, budget10);
            budgettotale = Libreria.FunzioniNumeriche.AggiungiValore(budgettotale, budget11);
            budgettotale = Libreria.FunzioniNumeriche.AggiungiValore(budgettotale, budget12);


            // The actual total is built the same way, starting from consuntivo01 and adding months
            // two to twelve.
            consuntivototale = consuntivo01;
            consuntivototale = Libreria.FunzioniNumeriche.AggiungiValore(consuntivototale, consuntivo02);
            consuntivototale = Libreria.FunzioniNumeriche.AggiungiValore(consuntivototale, consuntivo03);
            consuntivototale = Libreria.FunzioniNumeriche.AggiungiValore(consuntivototale, consuntivo04);
            consuntivototale = Libreria.FunzioniNumeriche.AggiungiValore(consuntivototale, consuntivo05);
            consuntivototale = Libreria.FunzioniNumeriche.AggiungiValore(consuntivototale, consuntivo06);
            consuntivototale = Libreria.FunzioniNumeriche.AggiungiValore(consuntivototale, consuntivo07);
            consuntivototale = Libreria.FunzioniNumeriche.AggiungiValore(consuntivototale, consuntivo08);
            consuntivototale = Libreria.FunzioniNumeriche.AggiungiValore(consuntivototale, consuntivo09);
            consuntivototale = Libreria.FunzioniNumeriche.AggiungiValore(consuntivototale, consuntivo10);
            consuntivototale = Libreria.FunzioniNumeriche.AggiungiValore(consuntivototale, consuntivo11);
            consuntivototale = Libreria.FunzioniNumeriche.AggiungiValore(consuntivototale, consuntivo12);

            // Each monthly difference is the actual minus the budget after ToDecimal conversion,
            // so it is negative when the converted actual is below the converted budget. For
            // example, a converted actual of 800 and a converted budget of 1000 give a difference
            // of -200.
            differenza01 = Libreria.FunzioniNumeriche.ToDecimal(consuntivo01) - Libreria.FunzioniNumeriche.ToDecimal(budget01);
            differenza02 = Libreria.FunzioniNumeriche.ToDecimal(consuntivo02) - Libreria.FunzioniNumeriche.ToDecimal(budget02);
            differenza03 = Libreria.FunzioniNumeriche.ToDecimal(consuntivo03) - Libreria.FunzioniNumeriche.ToDecimal(budget03);
            differenza04 = Libreria.FunzioniNumeriche.ToDecimal(consuntivo04) - Libreria.FunzioniNumeriche.ToDecimal(budget04);
            differenza05 = Libreria.FunzioniNumeriche.ToDecimal(consuntivo05) - Libreria.FunzioniNumeriche.ToDecimal(budget05);
            differenza06 = Libreria.FunzioniNumeriche.ToDecimal(consuntivo06) - Libreria.FunzioniNumeriche.ToDecimal(budget06);
            differenza07 = Libreria.FunzioniNumeriche.ToDecimal(consuntivo07) - Libreria.FunzioniNumeriche.ToDecimal(budget07);
            differenza08 = Libreria.FunzioniNumeriche.ToDecimal(consuntivo08) - Libreria.FunzioniNumeriche.ToDecimal(budget08);
            differenza09 = Libreria.FunzioniNumeriche.ToDecimal(consuntivo09) - Libreria.FunzioniNumeriche.ToDecimal(budget09);
            differenza10 = Libreria.FunzioniNumeriche.ToDecimal(consuntivo10) - Libreria.FunzioniNumeriche.ToDecimal(budget10);
            differenza11 = Libreria.FunzioniNumeriche.ToDecimal(consuntivo11) - Libreria.FunzioniNumeriche.ToDecimal(budget11);
            differenza12 = Libreria.FunzioniNumeriche.ToDecimal(consuntivo12) - Libreria.FunzioniNumeriche.ToDecimal(budget12);

            // The difference total is summed from the twelve differences just computed, not
            // derived from BudgetTotale and ConsuntivoTotale, so it depends on this order of
            // steps.
            differenzatotale = differenza01;
            differenzatotale = Libreria.FunzioniNumeriche.AggiungiValore(differenzatotale, differenza02);
            differenzatotale = Libreria.FunzioniNumeriche.AggiungiValore(differenzatotale, differenza03);
            differenzatotale = Libreria.FunzioniNumeriche.AggiungiValore(differenzatotale, differenza04);
            differenzatotale = Libreria.FunzioniNumeriche.AggiungiValore(differenzatotale, differenza05);
            differenzatotale = Libreria.FunzioniNumeriche.AggiungiValore(differenzatotale, differenza06);
            differenzatotale = Libreria.FunzioniNumeriche.AggiungiValore(differenzatotale, differenza07);
            differenzatotale = Libreria.FunzioniNumeriche.AggiungiValore(differenzatotale, differenza08);
            differenzatotale = Libreria.FunzioniNumeriche.AggiungiValore(differenzatotale, differenza09);
            differenzatotale = Libreria.FunzioniNumeriche.AggiungiValore(differenzatotale, differenza10);
            differenzatotale = Libreria.FunzioniNumeriche.AggiungiValore(differenzatotale, differenza11);
            differenzatotale = Libreria.FunzioniNumeriche.AggiungiValore(differenzatotale, differenza12);


            // Every colour is reset to white first. A month that was red before is then cleared
            // when bridator difference is no longer negative.
            coloreback01 = System.Windows.Media.Brushes.White;
            coloreback02 = System.Windows.Media.Brushes.White;
            coloreback03 = System.Windows.Media.Brushes.White;
            coloreback04 = System.Windows.Media.Brushes.White;
            coloreback05 = System.Windows.Media.Brushes.White;
            coloreback06 = System.Windows.Media.Brushes.White;
            coloreback07 = System.Windows.Media.Brushes.White;
            coloreback08 = System.Windows.Media.Brushes.White;
            coloreback09 = System.Windows.Media.Brushes.White;
            coloreback10 = System.Windows.Media.Brushes.White;
            coloreback11 = System.Windows.Media.Brushes.White;
            coloreback12 = System.Windows.Media.Brushes.White;
            colorebacktotale = System.Windows.Media.Brushes.White;

            // The comparison is strict, so a difference of exactly zero stays white. Under lifted
            // comparison a null difference compares false and also stays white. The test reads the
            // property getter, which returns the field written above. For example, -200 turns
            // ColoreBack01 red, while 0 or 150 leaves it white.
            if (Differenza01 < 0)
                coloreback01 = System.Windows.Media.Brushes.Red;

            if (Differenza02 < 0)
                coloreback02 = System.Windows.Media.Brushes.Red;

            if (Differenza03 < 0)
                coloreback03 = System.Windows.Media.Brushes.Red;

            if (Differenza04 < 0)
                coloreback04 = System.Windows.Media.Brushes.Red;

            if (Differenza05 < 0)
                coloreback05 = System.Windows.Media.Brushes.Red;

            if (Differenza06 < 0)
                coloreback06 = System.Windows.Media.Brushes.Red;

            if (Differenza07 < 0)
                coloreback07 = System.Windows.Media.Brushes.Red;

            if (Differenza08 < 0)
                coloreback08 = System.Windows.Media.Brushes.Red;

            if (Differenza09 < 0)
                coloreback09 = System.Windows.Media.Brushes.Red;

            if (Differenza10 < 0)
                coloreback10 = System.Windows.Media.Brushes.Red;

            if (Differenza11 < 0)
                coloreback11 = System.Windows.Media.Brushes.Red;

            if (Differenza12 < 0)
                coloreback12 = System.Windows.Media.Brushes.Red;

            // The total cell follows only the sign of DifferenzaTotale. A non-negative total stays
            // white even when some months are red, and a negative total turns red even when most
            // months are white.
            if (DifferenzaTotale < 0)
                colorebacktotale = System.Windows.Media.Brushes.Red;



            // The derived fields were written without going through their setters. These
            // notifications are the only way bound controls learn of the new totals, differences
            // and colours. Any derived field added later needs bridator own line here.
            OnPropertyChanged("BudgetTotale");
            OnPropertyChanged("ConsuntivoTotale");

            // OnPropertyChanged is called for each name on every run, whether or not the value
            // changed, so bound cells re-read all differences after any single input edit.
            OnPropertyChanged("Differenza01");
            OnPropertyChanged("Differenza02");
            OnPropertyChanged("Differenza03");
            OnPropertyChanged("Differenza04");
            OnPropertyChanged("Differenza05");
            OnPropertyChanged("Differenza06");
            OnPropertyChanged("Differenza07");
            OnPropertyChanged("Differenza08");
            OnPropertyChanged("Differenza09");
            OnPropertyChanged("Differenza10");
            OnPropertyChanged("Differenza11");
            OnPropertyChanged("Differenza12");
            OnPropertyChanged("DifferenzaTotale");

            // Brush names are announced last, after their difference values, so cells restyle once
            // the numbers they show are already current.
            OnPropertyChanged("ColoreBack01");
            OnPropertyChanged("ColoreBack02");
            OnPropertyChanged("ColoreBack03");
            OnPropertyChanged("ColoreBack04");
            OnPropertyChanged("ColoreBack05");
            OnPropertyChanged("ColoreBack06");
            OnPropertyChanged("ColoreBack07");
            OnPropertyChanged("ColoreBack08");
            OnPropertyChanged("ColoreBack09");
            OnPropertyChanged("ColoreBack10");
            OnPropertyChanged("ColoreBack11");
            OnPropertyChanged("ColoreBack12");
            OnPropertyChanged("ColoreBackTotale");
        }
    }


    #region CLASSI PRIVATE

    /// <summary>
    /// Plain record with auto-properties: a scheda id, a registration date and nullable ImportoDare
    /// and ImportoAvere amounts. Unlike the model classes above, it raises no change notifications
    /// and has no validation.
    /// </summary>
    public class ListaEC
    {
        public Int32 IdScheda { get; set; }
        /// <summary>
        /// DateTime is non-nullable, so an instance that never sets it holds DateTime.MinValue
        /// rather than null.
        /// </summary>
        public DateTime  DataRegistrazione { get; set; }
        /// <summary>
        /// Both amounts are nullable, so a record may leave either one unset, and null is distinct
        /// from zero.
        /// </summary>
        public Decimal? ImportoDare { get; set; }
        public Decimal? ImportoAvere { get; set; }
    }
    #endregion
}
