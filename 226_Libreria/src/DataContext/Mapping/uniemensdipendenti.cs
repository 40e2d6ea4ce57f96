/*
 * Maps the uniemensdipendenti entity for Entity Framework Core. It ties each row to one
 * aziendeenti parent, declares ten one-to-many child collections that each point back through a
 * key on the child, and fixes the precision and scale of the amount, hour and contribution
 * columns. EF Core calls Configure while it builds the model. A relationship also declared from
 * the child side is merged with the one here, so both ends must name the same navigations and key.
 * Changing a precision changes the column type the model expects, and so the schema that
 * migrations generate.
 */
using Libreria.Model;

using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// The class has the same name as the model class it configures. The model type is therefore
    /// written with its full namespace, because inside this namespace the bare name would resolve
    /// to this class instead.
    /// </summary>
    public class uniemensdipendenti : IEntityTypeConfiguration<Libreria.Model.uniemensdipendenti>
    {

        /// <summary>
        /// Each chain below sets up one relationship or one column on its own, so their order does
        /// not matter. Only the navigation and key names have to match the properties on the entity
        /// classes.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemensdipendenti> modelBuilder)
        {
            // Many employee rows can point at one aziendeenti row through IdAziendeEnti on this
            // entity. WithMany binds to the uniemensdipendenti collection on that parent, so the
            // collection must exist there.
            modelBuilder
                .HasOne(z => z.aziendeenti)
                .WithMany(z => z.uniemensdipendenti)
                .HasForeignKey(z => z.IdAziendeEnti);

            // From here on, each child table holds the key back to this row, so a child row
            // belongs to at most one employee row.
            modelBuilder
                .HasMany(z => z.uniemenscig)
                .WithOne(z => z.uniemensdipendenti)
                .HasForeignKey(z => z.IdUniemensdipendenti);

            modelBuilder
                .HasMany(z => z.uniemensautorizcig)
                .WithOne(z => z.uniemensdipendenti)
                .HasForeignKey(z => z.IdUniemensdipendenti);

            modelBuilder
                .HasMany(z => z.uniemenstag)
                .WithOne(z => z.uniemensdipendenti)
                .HasForeignKey(z => z.IdUniemensdipendenti);

            modelBuilder
                .HasMany(z => z.uniemenssettimane)
                .WithOne(z => z.uniemensdipendenti)
                .HasForeignKey(z => z.IdUniemensdipendenti);

            modelBuilder
                .HasMany(z => z.uniemensvariazioni)
                .WithOne(z => z.uniemensdipendenti)
                .HasForeignKey(z => z.IdUniemensdipendenti);

            modelBuilder
                .HasMany(z => z.uniemensmeseprec)
                .WithOne(z => z.uniemensdipendenti)
                .HasForeignKey(z => z.IdUniemensdipendenti);

            // The day rows are declared again from their own side in the uniemensgiorno
            // configuration, with the same key. They also have a second parent through
            // IdUniemensmeseprec.
            modelBuilder
                .HasMany(z => z.uniemensgiorno)
                .WithOne(z => z.uniemensdipendenti)
                .HasForeignKey(z => z.IdUniemensdipendenti);

            // On this child and the next, the key property is spelled IdUniemensDipendenti with a
            // capital D. The lambda must name the child's property exactly, because C# names are
            // case-sensitive.
            modelBuilder
                .HasMany(z => z.uniemensdifferenzeaccredito)
                .WithOne(z => z.uniemensdipendenti)
                .HasForeignKey(z => z.IdUniemensDipendenti);

            modelBuilder
                .HasMany(z => z.uniemensinfoagg)
                .WithOne(z => z.uniemensdipendenti)
                .HasForeignKey(z => z.IdUniemensDipendenti);
            // The wage-supplement events relationship is declared again from the child side in bridator
            // own configuration; both sides name the same key, so they must stay in step.
            modelBuilder
                .HasMany(z => z.uniemenseventicig)
                .WithOne(z => z.uniemensdipendenti)
                .HasForeignKey(z => z.IdUniemensdipendenti);
            // Precision is the total number of digits and scale is the number after the point. So
            // (8,2) leaves six integer digits, up to 999999.99, while the (7,2) used by most
            // amounts below stops at 99999.99.
            modelBuilder
                .Property(x => x.PreavvisoImponibile)
                .HasPrecision(8, 2);

            modelBuilder
                .Property(x => x.BonusImporto)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.TFRImponibile)
                .HasPrecision(8, 2);

            modelBuilder
                .Property(x => x.TFRQuotaTesoreria)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.TFRQuotaPregressa)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.TFRRecuperoSaldo)
                .HasPrecision(8, 2);

            modelBuilder
                .Property(x => x.TFRRecuperoAnticipazioni)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.TFRAccantonamento)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.TFRFondo)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.TFRRecuperoContribuzione)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.TFRRivalutazione)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.TFRImpostaSostitutiva)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.TFRFondoMisuraPercPrevCompl)
                .HasPrecision(7, 2);

            // Contributo gets the wider (8,2), while the fund contributions that follow stay at
            // (7,2).
            modelBuilder
                .Property(x => x.Contributo)
                .HasPrecision(8, 2);

            modelBuilder
                .Property(x => x.ContributoFondo)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.ContributoFondoSostitutivo)
                .HasPrecision(7, 2);

            // The taxable base of the additional contribution is one digit wider than the current,
            // regularisation and recovery amounts that follow it.
            modelBuilder
                .Property(x => x.ContrAggiuntivaImponibile)
                .HasPrecision(8, 2);

            modelBuilder
                .Property(x => x.ContrAggiuntivaCorrente)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.ContrAggiuntivaRegolariz)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.ContrAggiuntivaRecRegolariz)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.MalattiaIndennita)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.MalattiaIndennita8788)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.MaternitaIndennita1Fascia)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.MaternitaIndennita2Fascia)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.MaternitaIndennitaCongedoPar)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.MaternitaIndennitaAllattamento)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.ANFAssegniCorrenti)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.ANFT4Imponibile)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.ANFT4Contributo)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.CIGIndennitaOrdinaria)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.CIGIndennitaStraordinaria)
                .HasPrecision(7, 2);

            // This hour count gets (6,2), so it is capped at 9999.99.
            modelBuilder
                .Property(x => x.CIGSDatiStatNumeroOre)
                .HasPrecision(6, 2);

            modelBuilder
                .Property(x => x.CIGSDatiStatImponibile)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.LavPensionatoQuotaFPLD)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.LavPensionatoRimborso)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.LavDivAbileImportoCorrente)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.LavDivAbileImportoArretrato)
                .HasPrecision(7, 2);

            // The narrowest column in this entity is (5,2), which allows at most 999.99.
            modelBuilder
                .Property(x => x.OreLavorabili)
                .HasPrecision(5, 2);

            modelBuilder
                .Property(x => x.IncentivoImporto)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.IncentivoArretrati)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.SindacalistaContributo)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.EnpalsEccedenzaMassimaleImponibile)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.EnpalsEccedenzaMassimaleContributi)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.EnpalsEccedenzaMassimaleSolidarieta)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.EnpalsEccedenzaMassimale2Imponibile)
                .HasPrecision(7, 2);
            // The second block of Enpals ceiling amounts keeps the same (7,2) as the first.
            modelBuilder
                .Property(x => x.EnpalsEccedenzaMassimale2Contributi)
                .HasPrecision(7, 2);

            // TFRQuotaQUIR has the same (8,2) width as TFRImponibile and TFRRecuperoSaldo.
            modelBuilder
                .Property(x => x.TFRQuotaQUIR)
                .HasPrecision(8, 2);

            // The numbered incentive pairs (2 and 3) repeat the (7,2) of IncentivoImporto and
            // IncentivoArretrati.
            modelBuilder
                .Property(x => x.IncentivoImporto2)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.IncentivoArretrati2)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.ContributoEccMass)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.IncentivoImporto3)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.IncentivoArretrati3)
                .HasPrecision(7, 2);
            // This column keeps the same (8,2) as PreavvisoImponibile at the top, so the two hold
            // the same range.
            modelBuilder
                .Property(x => x.PreavvisoImponibile2)
                .HasPrecision(8, 2);
        }
    }
}
