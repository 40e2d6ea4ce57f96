/*
 * Sets only the Aliquota column of irpefordinaria to decimal(4,2): two integer and two decimal
 * digits, at most 99.99, for example 23.00.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class irpefordinaria : IEntityTypeConfiguration<Libreria.Model.irpefordinaria>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.irpefordinaria> modelBuilder)
        {
            modelBuilder.Property(x => x.Aliquota)
                .HasPrecision(4, 2);

        }
    }
}
