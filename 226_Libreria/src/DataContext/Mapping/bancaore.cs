using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Configures the hour bank, which pay items and payslip hour-bank rows reference through
    /// IdBancaOre.
    /// </summary>
    public class bancaore : IEntityTypeConfiguration<Libreria.Model.bancaore>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.bancaore> modelBuilder)
        {
            // Many to many bancaore 0,N --> 0,N vocipaga (vocipaga_bancaore)
            modelBuilder.HasMany(z => z.vocipaga).WithOne(z => z.bancaore).HasForeignKey(z => z.IdBancaOre);

            // Many to many bancaore 0,N --> 0,N cedolinibancaore (cedolinibancaore_bancaore)
            modelBuilder.HasMany(z => z.cedolinibancaore).WithOne(z => z.bancaore).HasForeignKey(z => z.IdBancaOre);
        }
    }
}
