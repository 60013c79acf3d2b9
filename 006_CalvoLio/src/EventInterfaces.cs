/*
 * Declares the dispatch-only event interfaces raised by a set of COM controls, plus one managed
 * delegate type per event. Each interface is imported by Guid and marked as IDispatch-only, so the
 * control fires events as IDispatch calls picked out by DispId rather than by vtable slot or
 * declaration order. Each delegate copies one interface method's parameter list, giving .NET code
 * a typed handler for that event. Nothing here holds state or runs logic: the declarations only
 * fix the contract between the native control and managed handlers.
 */
using System;
using System.Security.Permissions;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace CalvoLio
{
	/// <summary>
	/// ComVisible(false) keeps this delegate out of what the assembly exposes to COM; its int Band
	/// parameter matches the argument MouseDown receives below.
	/// </summary>
	[ComVisible(false)]
	public delegate void _INCTEqualizer2Events_MouseDownEventHandler(int Band);
	[ComVisible(false)]
	public delegate void _INCTEqualizer2Events_MouseUpEventHandler();
	[ComVisible(false)]
	public delegate void _INCTEqualizer2Events_ValueChangeEventHandler(int Band);
	/// <summary>
	/// TypeLibType(4096) is TypeLibTypeFlags.FDispatchable and InterfaceType(2) is
	/// ComInterfaceType.InterfaceIsIDispatch. With ComImport, the Guid names an existing COM
	/// interface rather than defining a new one, so it must stay identical to the control's for
	/// events to reach this type.
	/// </summary>
	[TypeLibType(4096), InterfaceType(2), Guid("E80ACB2F-FC86-4222-8422-81C5EC6FF064")]
	[ComImport]
	public interface _INCTEqualizer2Events
	{
		/// <summary>
		/// PreserveSig stops the runtime from turning a failure HRESULT into an exception. The
		/// MethodImpl flags mark the body as supplied by the runtime, which is why no body is
		/// written.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1), PreserveSig]
		void MouseDown(int Band);

		/// <summary>
		/// DispIds 1 to 3 are what the control sends when it fires; renumbering one makes that
		/// event arrive at a different method.
		/// </summary>
		[DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
		void MouseUp();

		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
		void ValueChange(int Band);
	}

	/// <summary>
	/// Delegates for the flat button take no arguments, matching its three parameterless interface
	/// methods.
	/// </summary>
	[ComVisible(false)]
	public delegate void _INCTFlatButton2Events_MouseClickEventHandler();
	[ComVisible(false)]
	public delegate void _INCTFlatButton2Events_MouseDownEventHandler();
	[ComVisible(false)]
	public delegate void _INCTFlatButton2Events_MouseUpEventHandler();
	/// <summary>
	/// Same pattern as the equalizer interface; here MouseClick is added as DispId 3 after
	/// MouseDown and MouseUp.
	/// </summary>
	[TypeLibType(4096), InterfaceType(2), Guid("99FC8B64-BAF7-4DC9-A254-E1F940936175")]
	[ComImport]
	public interface _INCTFlatButton2Events
	{
		[PreserveSig, DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void MouseDown();

		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
		void MouseUp();

		[PreserveSig, DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void MouseClick();
	}

	[ComVisible(false)]
	public delegate void _INCTFlatSlider2Events_MouseDownEventHandler();
	[ComVisible(false)]
	public delegate void _INCTFlatSlider2Events_MouseUpEventHandler();
	[ComVisible(false)]
	public delegate void _INCTFlatSlider2Events_ValueChangeEventHandler(int Value);
	/// <summary>
	/// Attribute order differs from the other interfaces, but attribute order has no effect; only
	/// the Guid and the DispIds matter.
	/// </summary>
	[TypeLibType(4096), Guid("0093C040-FF93-4E6D-9A86-90F0AA68871C"), InterfaceType(2)]
	[ComImport]
	public interface _INCTFlatSlider2Events
	{
		[PreserveSig, DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void MouseDown();

		[PreserveSig, DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void MouseUp();

		/// <summary>
		/// Value is the single int the control passes with ValueChange; the matching delegate
		/// declares the same parameter so handlers get it unchanged.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(3)]
		void ValueChange(int Value);
	}

	/// <summary>
	/// CtlButton is an int supplied by the control on down and click; MouseUp carries no argument,
	/// so its delegate has none.
	/// </summary>
	[ComVisible(false)]
	public delegate void _INCTPlayButton2Events_MouseClickEventHandler(int CtlButton);
	[ComVisible(false)]
	public delegate void _INCTPlayButton2Events_MouseDownEventHandler(int CtlButton);
	[ComVisible(false)]
	public delegate void _INCTPlayButton2Events_MouseUpEventHandler();
	[TypeLibType(4096), InterfaceType(2), Guid("86D1568D-F78C-4A68-A55E-FEE9B84FB738")]
	[ComImport]
	public interface _INCTPlayButton2Events
	{
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
		void MouseDown(int CtlButton);

		[DispId(2), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void MouseClick(int CtlButton);

		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
		void MouseUp();
	}

	/// <summary>
	/// Of all the interfaces here, only the B2 play button carries a ChangeVolume event; its
	/// delegate passes the int Volume through.
	/// </summary>
	[ComVisible(false)]
	public delegate void _INCTPlayButtonB2Events_ChangeVolumeEventHandler(int Volume);
	[ComVisible(false)]
	public delegate void _INCTPlayButtonB2Events_MouseClickEventHandler(int Button);
	[ComVisible(false)]
	public delegate void _INCTPlayButtonB2Events_MouseDownEventHandler(int Button);
	[ComVisible(false)]
	public delegate void _INCTPlayButtonB2Events_MouseUpEventHandler();
	[TypeLibType(4096), Guid("9BACDA89-8CD4-4639-939F-E7CBF1D82630"), InterfaceType(2)]
	[ComImport]
	public interface _INCTPlayButtonB2Events
	{
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1), PreserveSig]
		void MouseDown(int Button);

		[PreserveSig, DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void MouseClick(int Button);

		[PreserveSig, DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void MouseUp();

		/// <summary>
		/// ChangeVolume takes DispId 4, after the three mouse events, so this interface has four
		/// dispatch entries where the A-style play button has three.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(4)]
		void ChangeVolume(int Volume);
	}

	[ComVisible(false)]
	public delegate void _INCTSliderA2Events_MouseDownEventHandler();
	[ComVisible(false)]
	public delegate void _INCTSliderA2Events_MouseUpEventHandler();
	/// <summary>
	/// The slider delegates have the same shapes as the flat slider's, but they are bound to a
	/// different interface below.
	/// </summary>
	[ComVisible(false)]
	public delegate void _INCTSliderA2Events_ValueChangeEventHandler(int Value);
	[TypeLibType(4096), InterfaceType(2), Guid("B42A3932-8528-43BC-B888-BAB94168AF91")]
	[ComImport]
	public interface _INCTSliderA2Events
	{
		/// <summary>
		/// ValueChange is DispId 1 here but DispId 3 in the flat slider interface. Because dispatch
		/// goes by number, methods copied between the two interfaces with their DispIds swapped
		/// would receive the wrong event.
		/// </summary>
		[PreserveSig, DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void ValueChange(int Value);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(2)]
		void MouseUp();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(3)]
		void MouseDown();
	}

	[ComVisible(false)]
	public delegate void _INCTSliderB2Events_MouseDownEventHandler();
	[ComVisible(false)]
	public delegate void _INCTSliderB2Events_MouseUpEventHandler();
	[ComVisible(false)]
	public delegate void _INCTSliderB2Events_ValueChangeEventHandler(int Value);
	[TypeLibType(4096), Guid("7A7AA575-0B93-424E-AF5D-A063AAC36B04"), InterfaceType(2)]
	[ComImport]
	public interface _INCTSliderB2Events
	{
		/// <summary>
		/// Same layout as slider A: ValueChange 1, MouseUp 2, MouseDown 3, under a different Guid.
		/// </summary>
		[PreserveSig, DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void ValueChange(int Value);

		[DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
		void MouseUp();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(3)]
		void MouseDown();
	}

	/// <summary>
	/// The step button reports a bool InButton on click and down rather than a button index, and
	/// its delegates keep that bool type.
	/// </summary>
	[ComVisible(false)]
	public delegate void _INCTStepButton2Events_MouseClickEventHandler(bool InButton);
	[ComVisible(false)]
	public delegate void _INCTStepButton2Events_MouseDownEventHandler(bool InButton);
	[ComVisible(false)]
	public delegate void _INCTStepButton2Events_MouseUpEventHandler();
	[ComVisible(false)]
	public delegate void _INCTStepButton2Events_ValueChangeEventHandler(int Value);
	[TypeLibType(4096), Guid("0FE840A5-EEA9-433D-97C4-2F1591CED52A"), InterfaceType(2)]
	[ComImport]
	public interface _INCTStepButton2Events
	{
		/// <summary>
		/// For this control MouseClick is DispId 1, ahead of MouseDown and MouseUp, and ValueChange
		/// comes last at 4.
		/// </summary>
		[DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
		void MouseClick(bool InButton);

		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
		void MouseDown(bool InButton);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(3)]
		void MouseUp();

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(4)]
		void ValueChange(int Value);
	}

	[ComVisible(false)]
	public delegate void _INCTVolumeButtonA2Events_MouseClickEventHandler(bool InButton);
	[ComVisible(false)]
	public delegate void _INCTVolumeButtonA2Events_MouseDownEventHandler(bool InButton);
	[ComVisible(false)]
	public delegate void _INCTVolumeButtonA2Events_MouseUpEventHandler();
	[ComVisible(false)]
	public delegate void _INCTVolumeButtonA2Events_ValueChangeEventHandler(int Value);
	[TypeLibType(4096), InterfaceType(2), Guid("28B707D7-41B6-4629-B789-2DF8546BB4D0")]
	[ComImport]
	public interface _INCTVolumeButtonA2Events
	{
		/// <summary>
		/// Volume button A uses the same DispId layout as the step button, so the two differ only
		/// in Guid and delegate names.
		/// </summary>
		[PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
		void MouseClick(bool InButton);

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig, DispId(2)]
		void MouseDown(bool InButton);

		[DispId(3), PreserveSig, MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void MouseUp();

		[PreserveSig, DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void ValueChange(int Value);
	}

	[ComVisible(false)]
	public delegate void _INCTVolumeButtonB2Events_MouseDownEventHandler();
	[ComVisible(false)]
	public delegate void _INCTVolumeButtonB2Events_MouseUpEventHandler();
	[ComVisible(false)]
	public delegate void _INCTVolumeButtonB2Events_ValueChangeEventHandler(int Value);
	/// <summary>
	/// Volume button B has no click event and no InButton argument, unlike volume button A.
	/// </summary>
	[TypeLibType(4096), InterfaceType(2), Guid("A120009B-4F53-4A2E-A16E-71862867F251")]
	[ComImport]
	public interface _INCTVolumeButtonB2Events
	{
		/// <summary>
		/// Here MouseUp is DispId 1 and MouseDown is DispId 2, the reverse of the flat slider and
		/// flat button. A sink written from another interface's numbering would swap the two
		/// events.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1), PreserveSig]
		void MouseUp();

		[DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
		void MouseDown();

		[PreserveSig, DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
		void ValueChange(int Value);
	}

}
