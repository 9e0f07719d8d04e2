<!DOCTYPE html>
<!-- Stand-in page: what the item bank's markAssignments2 page posts to the program on load. -->
<html><head><title>markAssignments2</title></head><body>
<h3>Mark assignment</h3>
<form name="markForm"><input type="hidden" id="details"><input type="submit" name="submitB"><input type="button" name="updateB"></form>
<script>
chrome.webview.postMessage("markAssignments2#H4sIAAAAAAAAAx2LMQ6DMAwAv+IXVEloJx7QrUPV0UuaOGABDkpMGRB/L7CcbrjbsGiy6KXyhTB31j0cRkrJnBy9dNY0zYYpi+p3PMRgEh4xhd6XSmrgwxNVeNEK7zx5afcdf0zrwBLvuASLsy/x+qoz8Mw5wprL0ELoKQygPcEirBVY4EgV3O1c9j/frFusngAAAA==#0#assignmentComment");
</script>
</body></html>
