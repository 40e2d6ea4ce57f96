/*
 * Maps uniemensmeseprec for Entity Framework Core: each row belongs to one uniemensdipendenti row,
 * owns many week and day rows, and gives three decimal columns fixed sizes.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class uniemensmeseprec : IEntityTypeConfiguration<Libreria.Model.uniemensmeseprec>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemensmeseprec> modelBuilder)
        {
            modelBuilder.HasOne(z => z.uniemensdipendenti)
                .WithMany(z => z.uniemensmeseprec)
                .HasForeignKey(z => z.IdUniemensdipendenti);
            // The week mapping declares this link from its own side too, so both must keep the
            // same navigations and key.
            modelBuilder.HasMany(z => z.uniemenssettimane)
                .WithOne(z => z.uniemensmeseprec)
                .HasForeignKey(z => z.IdUniemensmeseprec);
            modelBuilder.HasMany(z => z.uniemensgiorno)
                .WithOne(z => z.uniemensmeseprec)
                .HasForeignKey(z => z.IdUniemensmeseprec);

            // Seven digits with two decimals allow up to 99999.99; OreLavorabili below allows up
            // to 999.99.
            modelBuilder.Property(x => x.BonusImporto).HasPrecision(7, 2);
            modelBuilder.Property(x => x.PreavvisoImponibile).HasPrecision(7, 2);
            modelBuilder.Property(x => x.OreLavorabili).HasPrecision(5, 2);
        }
    }
}
