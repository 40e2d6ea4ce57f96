/*
 * Fixes two columns of krivalutzionetfr: Coefficiente as decimal(9,8), with one integer digit and
 * eight decimals such as 1.01234567, and Indice as decimal(4,1), at most 999.9.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class krivalutzionetfr : IEntityTypeConfiguration<Libreria.Model.krivalutzionetfr>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.krivalutzionetfr> modelBuilder)
        {
            modelBuilder.Property(x => x.Coefficiente)
                .HasPrecision(9, 8);

            modelBuilder.Property(x => x.Indice)
                .HasPrecision(4, 1);

        }
    }
}
