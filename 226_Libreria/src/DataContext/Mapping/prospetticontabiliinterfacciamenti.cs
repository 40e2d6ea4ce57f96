/*
 * Configure adds nothing, so prospetticontabiliinterfacciamenti is mapped by EF Core conventions
 * alone, with keys, relationships and column types inferred from its model class.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class prospetticontabiliinterfacciamenti : IEntityTypeConfiguration<Libreria.Model.prospetticontabiliinterfacciamenti>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.prospetticontabiliinterfacciamenti> modelBuilder)
        {

        }
    }

}
