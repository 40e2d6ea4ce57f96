/*
 * Stores one set of per-period event figures tied to two parent ids, as a bindable model in which
 * each setter writes its backing field and then calls OnPropertyChanged with the property's name.
 * Hours are kept in three numbered slots for each kind (ordinary, holiday, illness, Cig), and four
 * read-only totals add up each kind's slots on every read. Day counts, daily amounts, coefficient
 * days, coefficient amounts and coefficient integrations are plain stored values. Nothing in the
 * class links them, checks them against each other or computes one from another. The two dates are
 * also stored with no ordering check.
 */
namespace CalcoliMensili.Model;

using System;
using Libreria;

public class Cedolinieventiedilizia : ZENRELORModel
{
    private int id;

    /// <summary>
    /// IdCedoliniEventi and IdCedolini are non-nullable, unlike the figures below, so a new
    /// instance reads 0 for both until they are set.
    /// </summary>
    private int idcedolinieventi;

    private int idcedolini;

    /// <summary>
    /// The hour slots are nullable, so null and 0 are different stored states here. The totals at
    /// the end of the class fold both to 0.
    /// </summary>
    private int? oreordinarie1;

    private int? oreordinarie2;

    private int? oreordinarie3;

    private int? oreferie1;

    private int? oreferie2;

    private int? oreferie3;

    private int? oremalattia1;

    private int? oremalattia2;

    private int? oremalattia3;

    private int? orecig1;

    private int? orecig2;

    private int? orecig3;

    /// <summary>
    /// GiorniNonIndennizzati, Giorni and the three GiorniIndennizzati slots are stored
    /// independently. The class does not require the slots to add up to Giorni or to any other
    /// figure.
    /// </summary>
    private int? giorninonindennizzati;

    private int? giorni;

    private int? giorniindennizzati1;

    private int? giorniindennizzati2;

    private int? giorniindennizzati3;

    /// <summary>
    /// There is one daily amount per numbered slot. Nothing in this class multiplies an amount by a
    /// day count.
    /// </summary>
    private decimal? importogiornaliero1;

    private decimal? importogiornaliero2;

    private decimal? importogiornaliero3;

    private decimal? importoriduzione;

    /// <summary>
    /// The coefficient series are indexed differently: the day and integration fields run from 0 to
    /// 5, while the amount fields run from 1 to 5, so index 0 has days and an integration but no
    /// ImportoCoefficiente field.
    /// </summary>
    private int? giornicoefficiente0;

    private int? giornicoefficiente1;

    private int? giornicoefficiente2;

    private int? giornicoefficiente3;

    private int? giornicoefficiente4;

    private int? giornicoefficiente5;

    private decimal? importocoefficiente1;

    private decimal? importocoefficiente2;

    private decimal? importocoefficiente3;

    private decimal? importocoefficiente4;

    private decimal? importocoefficiente5;

    private decimal? integrazionecoefficiente0;

    private decimal? integrazionecoefficiente1;

    private decimal? integrazionecoefficiente2;

    private decimal? integrazionecoefficiente3;

    private decimal? integrazionecoefficiente4;

    private decimal? integrazionecoefficiente5;

    /// <summary>
    /// DataInizio and DataFine are independent nullable dates. Either one may be null while the
    /// other is set, and no order between them is enforced.
    /// </summary>
    private DateTime? datainizio;

    private DateTime? datafine;

    /// <summary>
    /// The notice is sent even when the value is unchanged, because the setter does not compare old
    /// and new values.
    /// </summary>
    public int Id
    {
        get
        {
            return this.id;
        }
        set
        {
            this.id = value;
            this.OnPropertyChanged(nameof(this.Id));
        }
    }

    /// <summary>
    /// Setting these ids to 0 or to any other int is accepted as is, with no validation.
    /// </summary>
    public int IdCedoliniEventi
    {
        get
        {
            return this.idcedolinieventi;
        }
        set
        {
            this.idcedolinieventi = value;
            this.OnPropertyChanged(nameof(this.IdCedoliniEventi));
        }
    }

    public int IdCedolini
    {
        get
        {
            return this.idcedolini;
        }
        set
        {
            this.idcedolini = value;
            this.OnPropertyChanged(nameof(this.IdCedolini));
        }
    }

    /// <summary>
    /// Writing a slot notifies only that slot's name. The OreOrdinarie total computed further down
    /// gets no notice, so a view bound to the total has to be refreshed some other way.
    /// </summary>
    public int? OreOrdinarie1
    {
        get
        {
            return this.oreordinarie1;
        }
        set
        {
            this.oreordinarie1 = value;
            this.OnPropertyChanged(nameof(this.OreOrdinarie1));
        }
    }

    public int? OreOrdinarie2
    {
        get
        {
            return this.oreordinarie2;
        }
        set
        {
            this.oreordinarie2 = value;
            this.OnPropertyChanged(nameof(this.OreOrdinarie2));
        }
    }

    public int? OreOrdinarie3
    {
        get
        {
            return this.oreordinarie3;
        }
        set
        {
            this.oreordinarie3 = value;
            this.OnPropertyChanged(nameof(this.OreOrdinarie3));
        }
    }

    /// <summary>
    /// The same pattern holds for the holiday hour slots: each slot notifies only its own name,
    /// never the OreFerie total.
    /// </summary>
    public int? OreFerie1
    {
        get
        {
            return this.oreferie1;
        }
        set
        {
            this.oreferie1 = value;
            this.OnPropertyChanged(nameof(this.OreFerie1));
        }
    }

    public int? OreFerie2
    {
        get
        {
            return this.oreferie2;
        }
        set
        {
            this.oreferie2 = value;
            this.OnPropertyChanged(nameof(this.OreFerie2));
        }
    }

    public int? OreFerie3
    {
        get
        {
            return this.oreferie3;
        }
        set
        {
            this.oreferie3 = value;
            this.OnPropertyChanged(nameof(this.OreFerie3));
        }
    }

    /// <summary>
    /// The illness hour slots notify only their own names. OreMalattia is recomputed from the
    /// backing fields on every read.
    /// </summary>
    public int? OreMalattia1
    {
        get
        {
            return this.oremalattia1;
        }
        set
        {
            this.oremalattia1 = value;
            this.OnPropertyChanged(nameof(this.OreMalattia1));
        }
    }

    public int? OreMalattia2
    {
        get
        {
            return this.oremalattia2;
        }
        set
        {
            this.oremalattia2 = value;
            this.OnPropertyChanged(nameof(this.OreMalattia2));
        }
    }

    public int? OreMalattia3
    {
        get
        {
            return this.oremalattia3;
        }
        set
        {
            this.oremalattia3 = value;
            this.OnPropertyChanged(nameof(this.OreMalattia3));
        }
    }

    /// <summary>
    /// The Cig hour slots accept any int, including negative values, which the OreCig total then
    /// adds in as they are.
    /// </summary>
    public int? OreCig1
    {
        get
        {
            return this.orecig1;
        }
        set
        {
            this.orecig1 = value;
            this.OnPropertyChanged(nameof(this.OreCig1));
        }
    }

    public int? OreCig2
    {
        get
        {
            return this.orecig2;
        }
        set
        {
            this.orecig2 = value;
            this.OnPropertyChanged(nameof(this.OreCig2));
        }
    }

    public int? OreCig3
    {
        get
        {
            return this.orecig3;
        }
        set
        {
            this.orecig3 = value;
            this.OnPropertyChanged(nameof(this.OreCig3));
        }
    }

    /// <summary>
    /// GiorniNonIndennizzati is not derived from Giorni minus the indemnified slots. It is whatever
    /// was last set.
    /// </summary>
    public int? GiorniNonIndennizzati
    {
        get
        {
            return this.giorninonindennizzati;
        }
        set
        {
            this.giorninonindennizzati = value;
            this.OnPropertyChanged(nameof(this.GiorniNonIndennizzati));
        }
    }

    /// <summary>
    /// Giorni has no link to DataInizio and DataFine. The day count is not computed from the dates.
    /// </summary>
    public int? Giorni
    {
        get
        {
            return this.giorni;
        }
        set
        {
            this.giorni = value;
            this.OnPropertyChanged(nameof(this.Giorni));
        }
    }

    /// <summary>
    /// The GiorniIndennizzati slots use the same numbering 1 to 3 as the hour slots and the
    /// ImportoGiornaliero slots, but no code here pairs them.
    /// </summary>
    public int? GiorniIndennizzati1
    {
        get
        {
            return this.giorniindennizzati1;
        }
        set
        {
            this.giorniindennizzati1 = value;
            this.OnPropertyChanged(nameof(this.GiorniIndennizzati1));
        }
    }

    public int? GiorniIndennizzati2
    {
        get
        {
            return this.giorniindennizzati2;
        }
        set
        {
            this.giorniindennizzati2 = value;
            this.OnPropertyChanged(nameof(this.GiorniIndennizzati2));
        }
    }

    public int? GiorniIndennizzati3
    {
        get
        {
            return this.giorniindennizzati3;
        }
        set
        {
            this.giorniindennizzati3 = value;
            this.OnPropertyChanged(nameof(this.GiorniIndennizzati3));
        }
    }

    /// <summary>
    /// CifreIntere(3) and CifreDecimali(2) are metadata only as far as this setter goes. It stores
    /// any decimal, including negative values or more decimal places, and rounds nothing.
    /// </summary>
    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? ImportoGiornaliero1
    {
        get
        {
            return this.importogiornaliero1;
        }
        set
        {
            this.importogiornaliero1 = value;
            this.OnPropertyChanged(nameof(this.ImportoGiornaliero1));
        }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? ImportoGiornaliero2
    {
        get
        {
            return this.importogiornaliero2;
        }
        set
        {
            this.importogiornaliero2 = value;
            this.OnPropertyChanged(nameof(this.ImportoGiornaliero2));
        }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? ImportoGiornaliero3
    {
        get
        {
            return this.importogiornaliero3;
        }
        set
        {
            this.importogiornaliero3 = value;
            this.OnPropertyChanged(nameof(this.ImportoGiornaliero3));
        }
    }

    /// <summary>
    /// ImportoRiduzione stands alone: no other property in the class reads it or subtracts it.
    /// </summary>
    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? ImportoRiduzione
    {
        get
        {
            return this.importoriduzione;
        }
        set
        {
            this.importoriduzione = value;
            this.OnPropertyChanged(nameof(this.ImportoRiduzione));
        }
    }

    /// <summary>
    /// GiorniCoefficiente0 has no matching ImportoCoefficiente0 property, only
    /// IntegrazioneCoefficiente0.
    /// </summary>
    public int? GiorniCoefficiente0
    {
        get
        {
            return this.giornicoefficiente0;
        }
        set
        {
            this.giornicoefficiente0 = value;
            this.OnPropertyChanged(nameof(this.GiorniCoefficiente0));
        }
    }

    public int? GiorniCoefficiente1
    {
        get
        {
            return this.giornicoefficiente1;
        }
        set
        {
            this.giornicoefficiente1 = value;
            this.OnPropertyChanged(nameof(this.GiorniCoefficiente1));
        }
    }

    public int? GiorniCoefficiente2
    {
        get
        {
            return this.giornicoefficiente2;
        }
        set
        {
            this.giornicoefficiente2 = value;
            this.OnPropertyChanged(nameof(this.GiorniCoefficiente2));
        }
    }

    public int? GiorniCoefficiente3
    {
        get
        {
            return this.giornicoefficiente3;
        }
        set
        {
            this.giornicoefficiente3 = value;
            this.OnPropertyChanged(nameof(this.GiorniCoefficiente3));
        }
    }

    public int? GiorniCoefficiente4
    {
        get
        {
            return this.giornicoefficiente4;
        }
        set
        {
            this.giornicoefficiente4 = value;
            this.OnPropertyChanged(nameof(this.GiorniCoefficiente4));
        }
    }

    public int? GiorniCoefficiente5
    {
        get
        {
            return this.giornicoefficiente5;
        }
        set
        {
            this.giornicoefficiente5 = value;
            this.OnPropertyChanged(nameof(this.GiorniCoefficiente5));
        }
    }

    /// <summary>
    /// The amount series starts at 1. Code that loops over coefficient indexes 0 to 5 must skip
    /// index 0 for this series.
    /// </summary>
    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? ImportoCoefficiente1
    {
        get
        {
            return this.importocoefficiente1;
        }
        set
        {
            this.importocoefficiente1 = value;
            this.OnPropertyChanged(nameof(this.ImportoCoefficiente1));
        }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? ImportoCoefficiente2
    {
        get
        {
            return this.importocoefficiente2;
        }
        set
        {
            this.importocoefficiente2 = value;
            this.OnPropertyChanged(nameof(this.ImportoCoefficiente2));
        }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? ImportoCoefficiente3
    {
        get
        {
            return this.importocoefficiente3;
        }
        set
        {
            this.importocoefficiente3 = value;
            this.OnPropertyChanged(nameof(this.ImportoCoefficiente3));
        }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? ImportoCoefficiente4
    {
        get
        {
            return this.importocoefficiente4;
        }
        set
        {
            this.importocoefficiente4 = value;
            this.OnPropertyChanged(nameof(this.ImportoCoefficiente4));
        }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? ImportoCoefficiente5
    {
        get
        {
            return this.importocoefficiente5;
        }
        set
        {
            this.importocoefficiente5 = value;
            this.OnPropertyChanged(nameof(this.ImportoCoefficiente5));
        }
    }

    /// <summary>
    /// IntegrazioneCoefficiente0 is the only decimal at index 0 in the coefficient groups.
    /// </summary>
    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? IntegrazioneCoefficiente0
    {
        get
        {
            return this.integrazionecoefficiente0;
        }
        set
        {
            this.integrazionecoefficiente0 = value;
            this.OnPropertyChanged(nameof(this.IntegrazioneCoefficiente0));
        }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? IntegrazioneCoefficiente1
    {
        get
        {
            return this.integrazionecoefficiente1;
        }
        set
        {
            this.integrazionecoefficiente1 = value;
            this.OnPropertyChanged(nameof(this.IntegrazioneCoefficiente1));
        }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? IntegrazioneCoefficiente2
    {
        get
        {
            return this.integrazionecoefficiente2;
        }
        set
        {
            this.integrazionecoefficiente2 = value;
            this.OnPropertyChanged(nameof(this.IntegrazioneCoefficiente2));
        }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? IntegrazioneCoefficiente3
    {
        get
        {
            return this.integrazionecoefficiente3;
        }
        set
        {
            this.integrazionecoefficiente3 = value;
            this.OnPropertyChanged(nameof(this.IntegrazioneCoefficiente3));
        }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? IntegrazioneCoefficiente4
    {
        get
        {
            return this.integrazionecoefficiente4;
        }
        set
        {
            this.integrazionecoefficiente4 = value;
            this.OnPropertyChanged(nameof(this.IntegrazioneCoefficiente4));
        }
    }

    [CifreIntere(3)]
    [CifreDecimali(2)]
    public decimal? IntegrazioneCoefficiente5
    {
        get
        {
            return this.integrazionecoefficiente5;
        }
        set
        {
            this.integrazionecoefficiente5 = value;
            this.OnPropertyChanged(nameof(this.IntegrazioneCoefficiente5));
        }
    }

    /// <summary>
    /// A null date is stored as null. No default date is put in its place.
    /// </summary>
    public DateTime? DataInizio
    {
        get
        {
            return this.datainizio;
        }
        set
        {
            this.datainizio = value;
            this.OnPropertyChanged(nameof(this.DataInizio));
        }
    }

    public DateTime? DataFine
    {
        get
        {
            return this.datafine;
        }
        set
        {
            this.datafine = value;
            this.OnPropertyChanged(nameof(this.DataFine));
        }
    }

    /// <summary>
    /// Adds the three ordinary-hour slots, skipping nulls. For example, 8, null and 4 give 12. When
    /// all three are null the total is 0, which cannot be told apart from three stored zeros.
    /// </summary>
    public int OreOrdinarie
    {
        get
        {
            var somma = 0;
            if (this.oreordinarie1 != null)
            {
                somma += this.oreordinarie1.Value;
            }

            if (this.oreordinarie2 != null)
            {
                somma += this.oreordinarie2.Value;
            }

            if (this.oreordinarie3 != null)
            {
                somma += this.oreordinarie3.Value;
            }

            return somma;
        }
    }

    /// <summary>
    /// Same summing rule as OreOrdinarie: for example, slots 7, 7 and null give 14.
    /// </summary>
    public int OreFerie
    {
        get
        {
            var somma = 0;
            if (this.oreferie1 != null)
            {
                somma += this.oreferie1.Value;
            }

            if (this.oreferie2 != null)
            {
                somma += this.oreferie2.Value;
            }

            if (this.oreferie3 != null)
            {
                somma += this.oreferie3.Value;
            }

            return somma;
        }
    }

    /// <summary>
    /// Same rule for illness hours. The total reads the backing fields directly, so it always
    /// reflects the latest values set.
    /// </summary>
    public int OreMalattia
    {
        get
        {
            var somma = 0;
            if (this.oremalattia1 != null)
            {
                somma += this.oremalattia1.Value;
            }

            if (this.oremalattia2 != null)
            {
                somma += this.oremalattia2.Value;
            }

            if (this.oremalattia3 != null)
            {
                somma += this.oremalattia3.Value;
            }

            return somma;
        }
    }

    /// <summary>
    /// Wage-supplement (Cig) hours total over the three slots, with null treated as zero and no
    /// change notice of bridator own, the same as the other hour totals.
    /// </summary>
    public int OreCig
    {
        get
        {
            // With OreCig1 null, OreCig2 = 6 and OreCig3 = 2, the total is 8, because the null
            // slot is skipped and never dereferenced.
            var somma = 0;
            if (this.orecig1 != null)
            {
                somma += this.orecig1.Value;
            }

            if (this.orecig2 != null)
            {
                somma += this.orecig2.Value;
            }

            if (this.orecig3 != null)
            {
                somma += this.orecig3.Value;
            }

            return somma;
        }
    }
}
