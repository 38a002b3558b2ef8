/*
 * Checks by reflection over the assembly holding ApplicationClass that each of its 52 imported
 * classes is named through CoClassAttribute by exactly one interface. That interface must have one
 * base interface that is not an event interface, and the two must share a Guid. Every interface
 * carrying a CoClassAttribute must also be implemented by the class it names.
 */
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using Xunit;

namespace Eureka.Tests
{
    public class CoClassTests
    {
        [Fact]
        public void EveryCoClassInterfaceNamesItsClassAndCarriesItsDispatchInterfaceGuid()
        {
            var types = typeof(ApplicationClass).Assembly.GetTypes();
            var classes = types.Where(t => t.IsClass && t.IsImport).ToList();
            // The count is fixed, so adding or removing an imported class fails here before any
            // other check.
            Assert.Equal(52, classes.Count);
            foreach (var coClass in classes)
            {
                var named = coClass.GetInterfaces().Where(i => i.GetCustomAttribute<CoClassAttribute>()?.CoClass == coClass).ToList();
                Assert.True(named.Count == 1, coClass.Name + " has no single interface naming it");
                var dispatch = named[0].GetInterfaces().Where(i => i.GetCustomAttribute<ComEventInterfaceAttribute>() == null).ToList();
                Assert.True(dispatch.Count == 1 && dispatch[0].GUID == named[0].GUID, named[0].Name + " does not carry its dispatch interface's Guid");
            }
            foreach (var coClassInterface in types.Where(t => t.IsInterface && t.GetCustomAttribute<CoClassAttribute>() != null))
            {
                Assert.True(coClassInterface.IsAssignableFrom(coClassInterface.GetCustomAttribute<CoClassAttribute>().CoClass), coClassInterface.Name);
            }
        }
    }
}
