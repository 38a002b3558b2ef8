// Example: tries to create the application object, then subscribes handlers to a few application and
// controller events through the library's event providers on the stand-in event source
// (stubs/ConnectionPoints), fires them, removes one handler and fires again.
using System;
using System.Runtime.InteropServices;
using ConnectionPoints;
using Eureka;

namespace EurekaExample
{
    internal static class Program
    {
        private static void Main()
        {
            // Creating the Application needs the host to be registered for COM activation; when it
            // is not, the constructor throws, the catch reports the exception type and message,
            // and the rest of Main runs either way.
            try
            {
                Application host = new Application();
                Console.WriteLine("Application object created.");
                // The object is not used again, so its runtime callable wrapper is released here
                // instead of at garbage collection.
                Marshal.ReleaseComObject(host);
            }
            catch (Exception e)
            {
                Console.WriteLine("The host application is not there (" + e.GetType().Name + ": " + e.Message + ").");
            }

            Console.WriteLine("Using the stand-in event source.");
            // The container is built from the two outgoing interfaces, and both providers below
            // share it, so application and controller events come from one source.
            ConnectionPointContainer source = new ConnectionPointContainer(typeof(IEurekaApplicationEvents), typeof(IEurekaControllerEvents));
            IEurekaApplicationEvents_Event application = new IEurekaApplicationEvents_EventProvider(source);
            IEurekaControllerEvents_Event controller = new IEurekaControllerEvents_EventProvider(source);

            // This handler is kept in a variable so the same delegate instance can be passed to -=
            // later; the inline lambdas stay subscribed to the end.
            IEurekaApplicationEvents_OnProgressEventHandler progressBar = p => Console.WriteLine($"  progress bar: {p:P0}");
            application.OnProgress += progressBar;
            application.OnProgress += p => Console.WriteLine($"  progress log: {p}");
            application.OnSimulationEnd += code => Console.WriteLine($"  simulation ended with {code}");
            controller.OnToolChanged += index => Console.WriteLine($"  tool changed to {index}");
            controller.OnFeedrateChanged += (feedrate, units) => Console.WriteLine($"  feedrate {feedrate} {units}");
            controller.OnComment += text => Console.WriteLine($"  comment: {text}");

            ConnectionPoint applicationPoint = source.Points[typeof(IEurekaApplicationEvents).GUID];
            ConnectionPoint controllerPoint = source.Points[typeof(IEurekaControllerEvents).GUID];
            // With 0.25, the progress bar handler prints a whole percent under the P0 format, and
            // the progress log prints 0.25.
            Fire(applicationPoint, controllerPoint, 0.25);

            application.OnProgress -= progressBar;
            Console.WriteLine("Progress bar handler removed.");
            // After the removal, 0.5 reaches only the progress log handler.
            Fire(applicationPoint, controllerPoint, 0.5);
            Console.WriteLine($"Sinks advised: {applicationPoint.Sinks.Count} on the application, {controllerPoint.Sinks.Count} on the controller.");
        }

        /// <summary>
        /// The first argument of each Fire is a DispId: 21 and 11 are OnProgress and
        /// OnSimulationEnd in IEurekaApplicationEvents. The remaining arguments are the event's
        /// arguments in order.
        /// </summary>
        private static void Fire(ConnectionPoint application, ConnectionPoint controller, double progress)
        {
            Console.WriteLine($"Firing OnProgress({progress}), OnSimulationEnd(0), OnToolChanged(3), OnFeedrateChanged(1500, mm/min), OnComment(roughing done):");
            application.Fire(21, progress); // OnProgress
            application.Fire(11, 0); // OnSimulationEnd
            controller.Fire(3, 3); // OnToolChanged
            // The feedrate and units passed here are the two values the OnFeedrateChanged handler
            // prints.
            controller.Fire(16, 1500.0, "mm/min"); // OnFeedrateChanged
            controller.Fire(30, "roughing done"); // OnComment
        }
    }
}
