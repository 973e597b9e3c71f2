using System.ComponentModel;
using System.Diagnostics;
using System.Globalization;
using System.Resources;
using System.Runtime.CompilerServices;

namespace Resources
{
	/// <summary>
	/// Strongly typed access to the embedded images and icons. Each property asks the shared
	/// ResourceManager for one named entry on every read, looking it up in the Culture set here, or
	/// in the current UI culture when Culture is null.
	/// </summary>
	[global::Microsoft.VisualBasic.CompilerServices.StandardModule]
	[global::System.CodeDom.Compiler.GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")]
	[global::System.Diagnostics.DebuggerNonUserCode]
	[global::Microsoft.VisualBasic.HideModuleName]
	internal sealed class ImageResources
	{
		/// <summary>
		/// Created lazily by Manager and then reused, so every property reads from the same
		/// ResourceManager.
		/// </summary>
		private static ResourceManager resourceMan;

		/// <summary>
		/// Null until a caller sets Culture; while null, lookups use the thread's current UI
		/// culture.
		/// </summary>
		private static CultureInfo resourceCulture;

		[EditorBrowsable(EditorBrowsableState.Advanced)]
		internal static ResourceManager Manager
		{
			get
			{
				// Two threads reading Manager for the first time may each build a ResourceManager.
				// The last one assigned is kept, and both behave the same, so the race only costs
				// an extra object.
				if (object.ReferenceEquals(resourceMan, null))
				{
					// The base name comes from ResourceNames and must match the embedded resource
					// name in this assembly. If it does not, the constructor still succeeds, but
					// the first GetObject throws MissingManifestResourceException.
					ResourceManager resourceManager = new ResourceManager(ResourceNames.Get(0), typeof(ImageResources).Assembly);
					resourceMan = resourceManager;
				}
				return resourceMan;
			}
		}

		/// <summary>
		/// Changing this affects every property read afterwards, across all threads, because the
		/// field is static and is read on each lookup.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Advanced)]
		internal static CultureInfo Culture
		{
			get
			{
				return resourceCulture;
			}
			set
			{
				resourceCulture = value;
			}
		}

		internal static System.Drawing.Icon _error
		{
			get
			{
				// GetObject returns null when the name is not in the culture chain. The cast then
				// yields null rather than throwing, so callers must handle a null icon.
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(50), ImageResources.resourceCulture));
				return (System.Drawing.Icon)@object;
			}
		}

		internal static System.Drawing.Bitmap applications_education_language
		{
			get
			{
				// This is the pattern for every property below. A missing entry gives null, and an
				// entry of a different type throws InvalidCastException at the cast.
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(66), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap certificate_server
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(132), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap clock
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(172), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap Computer
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(186), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap configure
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(206), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap Desktop
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(228), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap dialog_error
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(246), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap dialog_ok_apply
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(274), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap document_new
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(308), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap document_open_folder
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(336), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap Drive
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(380), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap edit_text_frame_update
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(394), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap format_stroke_color
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(442), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap format_text_color
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(484), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap go_home
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(522), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap help_about
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(540), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap Hidden
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(564), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		/// <summary>
		/// This icon is separate from _error and needs the same null handling when the entry is
		/// absent.
		/// </summary>
		internal static System.Drawing.Icon Icon
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(580), ImageResources.resourceCulture));
				return (System.Drawing.Icon)@object;
			}
		}

		internal static System.Drawing.Bitmap keys
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(592), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		/// <summary>
		/// Large, Medium, Normal and Small are separate entries, and each is read from resources on
		/// every access.
		/// </summary>
		internal static System.Drawing.Bitmap Large
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(604), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap mail_message_new
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(618), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap Medium
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(654), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		/// <summary>
		/// MZ_FI_LOGO_24 and MZ_FI_LOGO_96 are two separate entries, not one image resized at run
		/// time.
		/// </summary>
		internal static System.Drawing.Bitmap MZ_FI_LOGO_24
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(670), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap MZ_FI_LOGO_96
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(700), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap Normal
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(730), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap preferences_system_time
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(746), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap Removable
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(796), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap Small
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(818), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap system_help
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(832), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}

		internal static System.Drawing.Bitmap view_web_browser_dom_tree
		{
			get
			{
				object @object = RuntimeHelpers.GetObjectValue(ImageResources.Manager.GetObject(ResourceNames.Get(858), ImageResources.resourceCulture));
				return (System.Drawing.Bitmap)@object;
			}
		}
	}
}
