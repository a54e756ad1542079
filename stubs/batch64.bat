#!/bin/sh
# Stand-in for batch64.bat, which calls the BIOS vendor's 64-bit flash tool: it flashes nothing,
# it only says so and appends a line to flash.log in the working directory.
echo "batch64.bat: stands for the 64-bit flash tool"
echo "batch64.bat: 64-bit flash tool called $(date)" >> flash.log
