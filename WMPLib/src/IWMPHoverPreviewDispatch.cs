/*
 * Declares a dual COM interface with three read-only string properties, three write-only settings
 * and one method, each with a dispatch ID for late-bound calls.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib {
	/// <summary>
	/// With no InterfaceType attribute the default dual layout applies. Early-bound calls go
	/// through the vtable in declaration order, while IDispatch.Invoke uses the DispIds. The two
	/// orders differ: URL has 3153 but is declared before image at 3152.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("946B023E-044C-4473-8018-74954F09DC7E")]
	[ComImport]
	public interface IWMPHoverPreviewDispatch {
		[DispId(3150)]
		string title {
			[DispId(3150)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		[DispId(3151)]
		string album {
			[DispId(3151)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		[DispId(3153)]
		string URL {
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(3153)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		/// <summary>
		/// The setter marshals its value as an IDispatch pointer. With no getter, the value cannot
		/// be read back through this interface.
		/// </summary>
		[DispId(3152)]
		object image {
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(3152)]
			[param: In]
			[param: MarshalAs(UnmanagedType.IDispatch)]
			set;
		}

		[DispId(3155)]
		bool autoClick {
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(3155)]
			[param: In]
			set;
		}

		[DispId(3154)]
		bool previewClick {
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[DispId(3154)]
			[param: In]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(3156)]
		void dismiss();
	}
}
