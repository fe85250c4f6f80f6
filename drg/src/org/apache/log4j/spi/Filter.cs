/*
 * Abstract log4j filter base: subclasses implement decide to return DENY (-1), NEUTRAL (0) or
 * ACCEPT (1) for an event, and instances link through the public next field.
 */
namespace org.apache.log4j.spi
{
    using System;
    using IKVM.Attributes;

    [Implements(new[] {
        "org.apache.log4j.spi.OptionHandler"
    })]
    public abstract class Filter : Object, OptionHandler
    {
        public Filter next;
        public const int DENY = -1;
        public const int NEUTRAL = 0;
        public const int ACCEPT = 1;

        [IKVM.Attributes.LineNumberTable(52)]
        public Filter()
        {
        }

        public virtual void activateOptions()
        {
        }

        public abstract int decide(LoggingEvent le);
    }
}
