/*
 * Makes Anno the primary key of irpefdetrazioni, so the table holds at most one row for each year
 * value.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class irpefdetrazioni : IEntityTypeConfiguration<Libreria.Model.irpefdetrazioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.irpefdetrazioni> modelBuilder)
        {


            modelBuilder.HasKey(z => z.Anno);

        }
    }
}
