#!/bin/sh
# Stand-in for the dot-matrix printer that yaz.bat feeds (a device, not here): the program writes the
# page into out.txt (or the file named after yaz.bat) in the current folder and starts yaz.bat; this
# stand-in "prints" it by adding it to yazici.txt there, one page after another.
cat "${1:-out.txt}" >> yazici.txt
