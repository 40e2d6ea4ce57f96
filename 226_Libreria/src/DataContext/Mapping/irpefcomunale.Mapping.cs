/*
 * Maps irpefcomunale rows to a comuni parent through CodiceComune and shapes five paired rate and
 * bracket columns, plus an exemption amount.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class irpefcomunale : IEntityTypeConfiguration<Libreria.Model.irpefcomunale>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.irpefcomunale> modelBuilder)
        {
            // The foreign key is CodiceComune rather than a numeric Id, so its type must match the
            // key of comuni.
            modelBuilder.HasOne(z => z.comuni)
                .WithMany(z => z.irpefcomunale)
                .HasForeignKey(z => z.CodiceComune);

            // Rates use decimal(4,3): one integer digit and three decimals, so 0.800 fits but
            // 10.000 does not.
            modelBuilder.Property(x => x.Aliquota1)
                .HasPrecision(4, 3);

            // Brackets use decimal(8,2), so at most 999999.99.
            modelBuilder.Property(x => x.Scaglione1)
                .HasPrecision(8, 2);

            modelBuilder.Property(x => x.Aliquota2)
                .HasPrecision(4, 3);

            modelBuilder.Property(x => x.Scaglione2)
                .HasPrecision(8, 2);

            modelBuilder.Property(x => x.Aliquota3)
                .HasPrecision(4, 3);

            modelBuilder.Property(x => x.Scaglione3)
                .HasPrecision(8, 2);

            modelBuilder.Property(x => x.Aliquota4)
                .HasPrecision(4, 3);

            modelBuilder.Property(x => x.Scaglione4)
                .HasPrecision(8, 2);

            modelBuilder.Property(x => x.Aliquota5)
                .HasPrecision(4, 3);

            modelBuilder.Property(x => x.Scaglione5)
                .HasPrecision(8, 2);

            // The exemption has the same shape as the brackets, with an upper bound of 999999.99.
            modelBuilder.Property(x => x.Esenzione)
                .HasPrecision(8, 2);

        }
    }
}
