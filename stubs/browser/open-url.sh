#!/bin/sh
# Browser stand-in, part 2: instead of opening a browser, appends the URL it is given to $URL_LOG.
echo "$1" >> "${URL_LOG:-/tmp/analyst-notepad-urls.log}"
