/*
 * Four sink classes each implement the event interface of one control and turn every incoming
 * event call into a call on the matching public delegate field, passing any integer argument
 * through unchanged. A sink starts with all delegates null and a cookie of zero. Code in this
 * assembly creates the sink and sets whichever delegate fields it wants. An event whose delegate
 * is still null is dropped without error, so a sink can carry any subset of handlers.
 */
namespace CalvoLio {
  using System.Runtime.InteropServices;
  using System.Runtime.InteropServices.ComTypes;
  
  /// <summary>
  /// ClassInterfaceType.None means no class interface is generated, so COM callers reach this
  /// object only through the event interface it implements; FHidden keeps the type out of
  /// type-library browsers.
  /// </summary>
  [ClassInterface(ClassInterfaceType.None)]
  [TypeLibType(TypeLibTypeFlags.FHidden)]
  sealed public class _INCTFlatSlider2Events_SinkHelper : _INCTFlatSlider2Events
  {
    public _INCTFlatSlider2Events_MouseDownEventHandler m_MouseDownDelegate;
    public _INCTFlatSlider2Events_MouseUpEventHandler m_MouseUpDelegate;
    public _INCTFlatSlider2Events_ValueChangeEventHandler m_ValueChangeDelegate;
    /// <summary>
    /// These classes only set the cookie to zero and never read it, so its meaning comes from
    /// whatever code stores into it.
    /// </summary>
    public int m_dwCookie;

    public void MouseDown() {
      // The null check turns an event with no handler attached into a no-op instead of a
      // NullReferenceException.
      if (m_MouseDownDelegate != null) m_MouseDownDelegate();
    }

    public void MouseUp() {
      if (m_MouseUpDelegate != null) m_MouseUpDelegate();
    }

    public void ValueChange(int newValue) {
      if (m_ValueChangeDelegate != null) m_ValueChangeDelegate(newValue);
    }

    /// <summary>
    /// Being internal, only code inside this assembly can create a sink; the explicit null and zero
    /// assignments match the field defaults.
    /// </summary>
    internal _INCTFlatSlider2Events_SinkHelper() {
      m_dwCookie = 0;
      m_MouseDownDelegate = null;
      m_MouseUpDelegate = null;
      m_ValueChangeDelegate = null;
    }
  }

  [TypeLibType(TypeLibTypeFlags.FHidden)]
  [ClassInterface(ClassInterfaceType.None)]
  sealed public class _INCTPlayButtonB2Events_SinkHelper : _INCTPlayButtonB2Events
  {
    public _INCTPlayButtonB2Events_MouseDownEventHandler m_MouseDownDelegate;
    public _INCTPlayButtonB2Events_MouseClickEventHandler m_MouseClickDelegate;
    public _INCTPlayButtonB2Events_MouseUpEventHandler m_MouseUpDelegate;
    public _INCTPlayButtonB2Events_ChangeVolumeEventHandler m_ChangeVolumeDelegate;
    public int m_dwCookie;

    /// <summary>
    /// The button integer is forwarded as received; this method does not interpret or validate it.
    /// </summary>
    public void MouseDown(int button) {
      if (m_MouseDownDelegate != null) m_MouseDownDelegate(button);
    }

    public void MouseClick(int button) {
      if (m_MouseClickDelegate != null) m_MouseClickDelegate(button);
    }

    public void MouseUp() {
      if (m_MouseUpDelegate != null) m_MouseUpDelegate();
    }

    /// <summary>
    /// The volume is passed on exactly as reported, with no range check or clamping here.
    /// </summary>
    public void ChangeVolume(int volume) {
      if (m_ChangeVolumeDelegate != null) m_ChangeVolumeDelegate(volume);
    }

    internal _INCTPlayButtonB2Events_SinkHelper() {
      m_dwCookie = 0;
      m_MouseDownDelegate = null;
      m_MouseClickDelegate = null;
      m_MouseUpDelegate = null;
      m_ChangeVolumeDelegate = null;
    }
  }

  [TypeLibType(TypeLibTypeFlags.FHidden)]
  [ClassInterface(ClassInterfaceType.None)]
  sealed public class _INCTSliderA2Events_SinkHelper : _INCTSliderA2Events
  {
    public _INCTSliderA2Events_ValueChangeEventHandler m_ValueChangeDelegate;
    public _INCTSliderA2Events_MouseUpEventHandler m_MouseUpDelegate;
    public _INCTSliderA2Events_MouseDownEventHandler m_MouseDownDelegate;
    public int m_dwCookie;

    /// <summary>
    /// newValue reaches the handler unchanged; any bounds on it are left to the handler.
    /// </summary>
    public void ValueChange(int newValue) {
      if (m_ValueChangeDelegate != null) m_ValueChangeDelegate(newValue);
    }

    public void MouseUp() {
      if (m_MouseUpDelegate != null) m_MouseUpDelegate();
    }

    public void MouseDown() {
      if (m_MouseDownDelegate != null) m_MouseDownDelegate();
    }

    internal _INCTSliderA2Events_SinkHelper() {
      m_dwCookie = 0;
      m_ValueChangeDelegate = null;
      m_MouseUpDelegate = null;
      m_MouseDownDelegate = null;
    }
  }

  /// <summary>
  /// Forwards the equalizer's events. MouseDown reports which band was pressed, and ValueChange
  /// which band was changed.
  /// </summary>
  [TypeLibType(TypeLibTypeFlags.FHidden)]
  [ClassInterface(ClassInterfaceType.None)]
  sealed public class _INCTEqualizer2Events_SinkHelper : _INCTEqualizer2Events
  {
    public _INCTEqualizer2Events_MouseDownEventHandler m_MouseDownDelegate;
    public _INCTEqualizer2Events_MouseUpEventHandler m_MouseUpDelegate;
    public _INCTEqualizer2Events_ValueChangeEventHandler m_ValueChangeDelegate;
    public int m_dwCookie;

    public void MouseDown(int band) {
      if (m_MouseDownDelegate != null) m_MouseDownDelegate(band);
    }

    public void MouseUp() {
      if (m_MouseUpDelegate != null) m_MouseUpDelegate();
    }

    public void ValueChange(int band) {
      if (m_ValueChangeDelegate != null) m_ValueChangeDelegate(band);
    }

    /// <summary>
    /// As in the other sinks, every delegate starts null, so events are ignored until the owner
    /// assigns handlers.
    /// </summary>
    internal _INCTEqualizer2Events_SinkHelper() {
      m_dwCookie = 0;
      m_MouseDownDelegate = null;
      m_MouseUpDelegate = null;
      m_ValueChangeDelegate = null;
    }
  }
}
