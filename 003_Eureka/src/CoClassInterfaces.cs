/*
 * The interfaces that name each coclass: X carries the Guid of its dispatch interface IXDisp and
 * CoClass(typeof(XClass)), so code can declare an X and create it with new X(). Application and
 * Controller also take in their event interfaces.
 */
using System.Runtime.InteropServices;

namespace Eureka
{
    /// <summary>
    /// On a ComImport interface with CoClass, new Additive() creates an AdditiveClass object and
    /// returns it as Additive. The interface declares no members of its own and takes all of them
    /// from IEurekaAdditiveDisp.
    /// </summary>
    [ComImport, Guid("AB97BFBF-9841-4B00-A146-9D12C70E8C17"), CoClass(typeof(AdditiveClass))] public interface Additive : IEurekaAdditiveDisp { }
    /// <summary>
    /// Besides its dispatch members, Application inherits IEurekaApplicationEvents_Event. That
    /// interface's ComEventInterface attribute lets the runtime serve OnProgress += and the other
    /// events on an Application reference through IEurekaApplicationEvents_EventProvider.
    /// </summary>
    [ComImport, Guid("1F08B954-DD18-4DB2-B00B-5438775CA49B"), CoClass(typeof(ApplicationClass))] public interface Application : IEurekaApplicationDisp, IEurekaApplicationEvents_Event { }
    /// <summary>
    /// This Guid is the same one IEurekaBreakpointsDisp carries, so a query for either type asks
    /// the object for the same interface ID. Changing one without the other separates them.
    /// </summary>
    [ComImport, Guid("8E6D950A-2D91-4F38-800F-1EFE4D8113C2"), CoClass(typeof(BreakpointsClass))] public interface Breakpoints : IEurekaBreakpointsDisp { } // Guid new (see DispInterfaces.cs)
    /// <summary>
    /// Kept equal to the Guid on IEurekaCad2dDisp, as with Breakpoints.
    /// </summary>
    [ComImport, Guid("A296F812-2E2B-4180-8E4D-D64264036BF1"), CoClass(typeof(Cad2dClass))] public interface Cad2d : IEurekaCad2dDisp { } // Guid new (see DispInterfaces.cs)
    /// <summary>
    /// Equal to the Guid on IEurekaCamOperationDisp, whose Clone method returns this type.
    /// </summary>
    [ComImport, Guid("A6E1012C-71C5-45B1-9E04-0B7283A56E0D"), CoClass(typeof(CamOperationClass))] public interface CamOperation : IEurekaCamOperationDisp { } // Guid new (see DispInterfaces.cs)
    /// <summary>
    /// Equal to the Guid on IEurekaCamOperationsDisp.
    /// </summary>
    [ComImport, Guid("FE4D2A0D-C864-486B-84B3-D24C84493695"), CoClass(typeof(CamOperationsClass))] public interface CamOperations : IEurekaCamOperationsDisp { } // Guid new (see DispInterfaces.cs)
    [ComImport, Guid("C282FEED-23B2-453D-8381-65143DEC7920"), CoClass(typeof(CamOperationsLibraryClass))] public interface CamOperationsLibrary : IEurekaCamOperationsLibraryDisp { }
    /// <summary>
    /// The CamProgram and CamPrograms Guids differ in one digit. Each interface needs its own Guid,
    /// so an edit to either must keep them apart.
    /// </summary>
    [ComImport, Guid("26092A1A-EDD2-40D3-BB72-569686E7B9F7"), CoClass(typeof(CamProgramClass))] public interface CamProgram : IEurekaCamProgramDisp { }
    [ComImport, Guid("26092A1C-EDD2-40D3-BB72-569686E7B9F7"), CoClass(typeof(CamProgramsClass))] public interface CamPrograms : IEurekaCamProgramsDisp { }
    [ComImport, Guid("BD3F6EC9-5E10-4166-85CC-B4134980ECEB"), CoClass(typeof(Circle3dClass))] public interface Circle3d : IEurekaCircle3dDisp { }
    [ComImport, Guid("19975824-CB70-4176-B690-B021C0C82169"), CoClass(typeof(CollisionsClass))] public interface Collisions : IEurekaCollisionsDisp { }
    /// <summary>
    /// Like Application, Controller inherits an event interface, IEurekaControllerEvents_Event, so
    /// the controller's events can be subscribed on a Controller reference.
    /// </summary>
    [ComImport, Guid("F7A0B792-C060-41A6-B3D1-6FA70FC2A4CE"), CoClass(typeof(ControllerClass))] public interface Controller : IEurekaControllerDisp, IEurekaControllerEvents_Event { }
    [ComImport, Guid("7E75154F-45EC-42C2-A2FC-FD5D15439260"), CoClass(typeof(ControllerAxesClass))] public interface ControllerAxes : IEurekaControllerAxesDisp { }
    [ComImport, Guid("7F4CE219-F5BC-4A1C-A3C7-EB585679061A"), CoClass(typeof(ControllerAxisClass))] public interface ControllerAxis : IEurekaControllerAxisDisp { }
    /// <summary>
    /// EurekaTransformation and TreeNode have Guids one digit apart, as do Parameter and
    /// Parameters, Setup and Setups, and, nearly, Simulation and
    /// MachinedStockVsDesignModelComparison. Keep each pair distinct when editing.
    /// </summary>
    [ComImport, Guid("3B13FA5F-8156-47DC-B97B-09F83F247466"), CoClass(typeof(EurekaTransformationClass))] public interface EurekaTransformation : IEurekaTransformationDisp { }
    [ComImport, Guid("D0E2C64D-AE4B-48A6-A37B-E718C4CBE2F0"), CoClass(typeof(EurekaVec3dClass))] public interface EurekaVec3d : IEurekaVec3dDisp { }
    [ComImport, Guid("17C23556-8544-47BB-BF97-9CE20E517598"), CoClass(typeof(HtmlFormClass))] public interface HtmlForm : IEurekaHtmlFormDisp { }
    [ComImport, Guid("E8046BCF-D053-4A1A-9081-10D09DE5CA81"), CoClass(typeof(IntArrayClass))] public interface IntArray : IEurekaIntArrayDisp { }
    [ComImport, Guid("F85AC9AE-D9D2-43F4-A1AD-7E6249A18B71"), CoClass(typeof(LocaleClass))] public interface Locale : IEurekaLocaleDisp { }
    [ComImport, Guid("9F82EC8F-FB79-45A9-A26B-47AED0726ABA"), CoClass(typeof(MachineClass))] public interface Machine : IEurekaMachineDisp { }
    [ComImport, Guid("8F9CACFD-CAAE-4E64-AB14-B6FC81DD80D6"), CoClass(typeof(MachinedStockVsDesignModelComparisonClass))] public interface MachinedStockVsDesignModelComparison : IEurekaMachinedStockVsDesignModelComparisonDisp { }
    /// <summary>
    /// The name Messages differs from its base IEurekaLogMessagesDisp. Code declares and creates
    /// Messages.
    /// </summary>
    [ComImport, Guid("F6BA03E8-F147-4511-842E-E95CD4EAEE0D"), CoClass(typeof(MessagesClass))] public interface Messages : IEurekaLogMessagesDisp { }
    /// <summary>
    /// Parameter is the argument type of the OnAllowFunc event. Parameters is the options argument
    /// of IEurekaCamOperationDisp.PresetAction and the result of GetSubMopParametersByIndex.
    /// </summary>
    [ComImport, Guid("17BA04B8-C690-42C3-AB2A-1FEE2D195CFD"), CoClass(typeof(ParameterClass))] public interface Parameter : IEurekaParameterDisp { }
    [ComImport, Guid("17BA04B5-C690-42C3-AB2A-1FEE2D195CFD"), CoClass(typeof(ParametersClass))] public interface Parameters : IEurekaParametersDisp { }
    [ComImport, Guid("63DF3E8E-6B84-471F-A23D-56A57BE8A22A"), CoClass(typeof(PlaneClass))] public interface Plane : IEurekaPlaneDisp { }
    [ComImport, Guid("D1073D7E-FC87-4544-9BD6-6CE3B91B4B54"), CoClass(typeof(PointsClass))] public interface Points : IEurekaPointsDisp { }
    /// <summary>
    /// PostProcessor, ReversePost and Controller have Guids only a digit apart, so a slip here
    /// could give two interfaces one ID.
    /// </summary>
    [ComImport, Guid("F7A0B79A-C060-41A6-B3D1-6FA70FC2A4CE"), CoClass(typeof(PostProcessorClass))] public interface PostProcessor : IEurekaPostprocessorDisp { }
    [ComImport, Guid("1061E73E-1E31-46FB-8454-7641E5273906"), CoClass(typeof(ProjectClass))] public interface Project : IEurekaProjectDisp { }
    [ComImport, Guid("63DF3E8D-6C87-471F-A23D-56A57BE8A22A"), CoClass(typeof(RectangularGridClass))] public interface RectangularGrid : IEurekaRectangularGridDisp { }
    [ComImport, Guid("F7A0B79A-C061-41A6-B3D1-6FA70FC2A4CE"), CoClass(typeof(ReversePostClass))] public interface ReversePost : IEurekaReversePostDisp { }
    [ComImport, Guid("B2193473-DE96-49A8-87B5-2A9EE12E951C"), CoClass(typeof(SetupClass))] public interface Setup : IEurekaSetupDisp { }
    [ComImport, Guid("B2193476-DE96-49A8-87B5-2A9EE12E951C"), CoClass(typeof(SetupsClass))] public interface Setups : IEurekaSetupsDisp { }
    [ComImport, Guid("3F71AA20-01AC-48ED-B772-D8350946A654"), CoClass(typeof(ShapeClass))] public interface Shape : IEurekaShapeDisp { }
    [ComImport, Guid("F332FEE9-7144-4708-BDB3-6336D680CC1A"), CoClass(typeof(ShapesClass))] public interface Shapes : IEurekaShapesDisp { }
    [ComImport, Guid("03AE9AA5-02C7-4B3A-8904-2DD912F4DADF"), CoClass(typeof(SimRecorderClass))] public interface SimRecorder : IEurekaSimRecorderDisp { }
    [ComImport, Guid("8F9CACFC-CAAD-4E64-AB14-B6FC81DD80D6"), CoClass(typeof(SimulationClass))] public interface Simulation : IEurekaSimulationDisp { }
    [ComImport, Guid("275415E9-BAB7-4313-AFAA-7E67AE975B51"), CoClass(typeof(StatusBarClass))] public interface StatusBar : IEurekaStatusBarDisp { }
    [ComImport, Guid("CFFACC09-ADCE-4F5A-9F65-E2B2D4A24B0C"), CoClass(typeof(TextSelectionClass))] public interface TextSelection : IEurekaTextSelectionDisp { }
    [ComImport, Guid("F85AC9A8-D9D2-43F4-A1AD-7E6249A18B71"), CoClass(typeof(TextStringsClass))] public interface TextStrings : IEurekaTextStringsDisp { }
    [ComImport, Guid("71EF8D90-BAF9-4EDB-88A1-17853E2166CE"), CoClass(typeof(ToolClass))] public interface Tool : IEurekaToolDisp { }
    /// <summary>
    /// ToolBar is the type of the second argument of the OnInitToolBar event.
    /// </summary>
    [ComImport, Guid("182F131D-B29F-4DC9-9B36-21EB872FE83D"), CoClass(typeof(ToolBarClass))] public interface ToolBar : IEurekaToolBarDisp { }
    /// <summary>
    /// Unlike its neighbours, ToolBars builds on IEurekaToolbars rather than on a Disp interface.
    /// Its Guid shares everything after the first group with those of Tools and Shapes.
    /// </summary>
    [ComImport, Guid("F332FFA7-7144-4708-BDB3-6336D680CC1A"), CoClass(typeof(ToolBarsClass))] public interface ToolBars : IEurekaToolbars { }
    [ComImport, Guid("FC618025-2F70-4628-BC15-E8C561E4B274"), CoClass(typeof(ToolLibraryClass))] public interface ToolLibrary : IEurekaToolLibraryDisp { }
    [ComImport, Guid("6A2FF903-E8D7-4DA6-9D1E-1BF9FFEBC228"), CoClass(typeof(ToolNodeClass))] public interface ToolNode : IEurekaToolNodeDisp { }
    [ComImport, Guid("19975717-CB70-4176-B690-B021C0C82169"), CoClass(typeof(ToolPathClass))] public interface ToolPath : IEurekaToolPathDisp { }
    [ComImport, Guid("F6BA02D9-F147-4511-842E-E95CD4EAEE0D"), CoClass(typeof(ToolPathElementsClass))] public interface ToolPathElements : IEurekaToolPathElementsDisp { }
    /// <summary>
    /// Toolpaths differs in case from its base IEurekaToolPathsDisp and from ToolPath. C# names are
    /// case sensitive, so each spelling must be used exactly.
    /// </summary>
    [ComImport, Guid("0B6A0DD6-98B3-47C4-91B5-2BDD1BD8FE5D"), CoClass(typeof(ToolpathsClass))] public interface Toolpaths : IEurekaToolPathsDisp { }
    [ComImport, Guid("F332FFF8-7144-4708-BDB3-6336D680CC1A"), CoClass(typeof(ToolsClass))] public interface Tools : IEurekaToolsDisp { }
    [ComImport, Guid("3B13FA5E-8156-47DC-B97B-09F83F247466"), CoClass(typeof(TreeNodeClass))] public interface TreeNode : IEurekaTreeNodeDisp { }
    [ComImport, Guid("C69E8DAD-B0C4-4D87-B8C5-C322E1DA6177"), CoClass(typeof(TreeNodesClass))] public interface TreeNodes : IEurekaTreeNodesDisp { }
    [ComImport, Guid("C82A1595-93BF-4419-B5DF-C673D1052F2B"), CoClass(typeof(Vec3dArrayClass))] public interface Vec3dArray : IEurekaVec3dArrayDisp { }
    /// <summary>
    /// The lowercase names view and viewClass are used as spelled.
    /// </summary>
    [ComImport, Guid("275415E8-BAB7-4313-AFAA-7E67AE975B51"), CoClass(typeof(viewClass))] public interface view : IEurekaViewDisp { }
}
