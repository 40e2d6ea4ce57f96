/*
 * Maps acciseregistri as the parent in a one-to-many link to acciseregistrianno through
 * IdAcciseRegistro. It also fixes the precision of four litre quantities.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class acciseregistri : IEntityTypeConfiguration<Libreria.Model.acciseregistri>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.acciseregistri> modelBuilder)
        {
            modelBuilder.HasMany(z => z.acciseregistrianno).WithOne(z => z.acciseregistri).HasForeignKey(z => z.IdAcciseRegistro);
            // Precision 14 with scale 5 leaves nine digits before the decimal point. The largest
            // value that fits is 999,999,999.99999.
            modelBuilder.Property(x => x.LitriAnidriIniziali).HasPrecision(14, 5);
            modelBuilder.Property(x => x.LitriIdratiIniziali).HasPrecision(14, 5);
            modelBuilder.Property(x => x.LitriAnidriFinali).HasPrecision(14, 5);
            modelBuilder.Property(x => x.LitriIdratiFinali).HasPrecision(14, 5);
        }
    }
}
